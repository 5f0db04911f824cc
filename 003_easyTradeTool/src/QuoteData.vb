' Holds one instrument's daily quote table in a DataSet and supplies the row accessors, loaders
' and download routines around it. Quotes come from a web service or a CSV download and are saved
' as files under Dados. fillDataSetFromTXT or fillDataSetFromCSV then parse the file named by
' FileName, reverse the rows through invertDataset and end with FindHighLow, which caches the
' extreme prices and their row indexes. initialize must run before any method that touches mApp,
' since several methods read or write mApp.Quotes or mApp.kv39k9 instead of this instance. Prices
' are stored as text with comma decimals, and the getters hand them back with dots.
Imports System.IO
Namespace easyTradeTool
Public Class QuoteData 'Dados
    Private mFileName As String
    ''' <summary>
    ''' CutRange and the fill methods Reset this DataSet and then point the property at a new copy,
    ''' so a reference taken earlier through dsQuotes ends up holding an emptied DataSet.
    ''' </summary>
    Private mDataSet As New DataSet
    ''' <summary>
    ''' Row indexes and prices of the highest High and lowest Low, written by FindHighLow at the end
    ''' of each load or cut.
    ''' </summary>
    Private mHighIndex As Integer = 0
    Private mLowIndex As Integer = 0
    Private mHighValue As Decimal = 0
    Private mLowValue As Decimal = 0

    ''' <summary>
    ''' Raw service strings: the weights are a comma list read by actualizaPesos, and the symbols
    ''' are a semicolon list whose entries 0, 2, 4 and so on are taken as codes.
    ''' </summary>
    Private mWeights As String = String.Empty
    Private mSymbols As String = String.Empty
    ''' <summary>
    ''' Set by initialize and Nothing until then, so any call that reaches mApp before it fails with
    ''' a NullReferenceException.
    ''' </summary>
    Private mApp As de12d1


    Public Sub initialize(ByVal apl As de12d1)
        mApp = apl 'backward reference
    End Sub

    ''' <summary>
    ''' Like the properties below, this is declared without a type, so it is Object and each setter
    ''' converts the value to the field's type at run time; a value that cannot convert throws
    ''' there.
    ''' </summary>
    Public Property FileName()
        Get
            Return mFileName
        End Get
        Set(ByVal Value)
            mFileName = Value
        End Set
    End Property
    Public Property dsQuotes()
        Get
            Return mDataSet
        End Get
        Set(ByVal Value)
            mDataSet = Value
        End Set
    End Property
    Public Property HighIndex()
        Get
            Return mHighIndex
        End Get
        Set(ByVal Value)
            mHighIndex = Value
        End Set
    End Property
    Public Property LowIndex()
        Get
            Return mLowIndex
        End Get
        Set(ByVal Value)
            mLowIndex = Value
        End Set
    End Property
    Public Property HighValue()
        Get
            Return mHighValue
        End Get
        Set(ByVal Value)
            mHighValue = Value
        End Set
    End Property
    Public Property LowValue()
        Get
            Return mLowValue
        End Get
        Set(ByVal Value)
            mLowValue = Value
        End Set
    End Property
    Public Property ServiceWeights()
        Get
            Return mWeights
        End Get
        Set(ByVal Value)
            mWeights = Value
        End Set
    End Property
    Public Property ServiceSymbols()
        Get
            Return mSymbols
        End Get
        Set(ByVal Value)
            mSymbols = Value
        End Set
    End Property

    ''' <summary>
    ''' The count is returned as text, and callers that index with it convert it back with CDbl,
    ''' e.g. "250" gives 249 as the last row index.
    ''' </summary>
    Public Function RowCount() As String
        Return dsQuotes.tables(AppConstants.Tables.Quotes).rows.count.ToString
    End Function

    ''' <summary>
    ''' The stored value goes through ToString and CDate, so the result uses the current culture's
    ''' date format. An empty table gives the fixed 1-1-1900 date instead of throwing, while an
    ''' out-of-range index still throws when rows exist.
    ''' </summary>
    Public Function GetDate(ByVal index As Integer) As String
        If dsQuotes.Tables(AppConstants.Tables.Quotes).Rows.count > 0 Then
            Return CDate(dsQuotes.Tables(AppConstants.Tables.Quotes).Rows(index).Item(AppConstants.QuoteColumns.QuoteDate).ToString).ToString() '10-25-2007 00:00:00
        Else
            Return CDate("1-1-1900").ToString
        End If
    End Function

    ''' <summary>
    ''' Stored prices use comma decimals, which invertDataset writes; the getter swaps them to dots,
    ''' e.g. "12,34" becomes "12.34". An empty table gives an empty string.
    ''' </summary>
    Public Function GetOpen(ByVal index As Integer) As String
        If dsQuotes.Tables(AppConstants.Tables.Quotes).Rows.count > 0 Then
            Return dsQuotes.Tables(AppConstants.Tables.Quotes).Rows(index).Item(AppConstants.QuoteColumns.Open).ToString.Replace(",", ".")
        Else
            Return ""
        End If
    End Function
    Public Function GetHigh(ByVal index As Integer) As String
        If dsQuotes.Tables(AppConstants.Tables.Quotes).Rows.count > 0 Then
            Return dsQuotes.Tables(AppConstants.Tables.Quotes).Rows(index).Item(AppConstants.QuoteColumns.High).ToString.Replace(",", ".")
        Else
            Return ""
        End If
    End Function
    Public Function GetLow(ByVal index As Integer) As String
        If dsQuotes.Tables(AppConstants.Tables.Quotes).Rows.count > 0 Then
            Return dsQuotes.Tables(AppConstants.Tables.Quotes).Rows(index).Item(AppConstants.QuoteColumns.Low).ToString.Replace(",", ".")
        Else
            Return ""
        End If
    End Function
    Public Function GetClose(ByVal index As Integer) As String
        If dsQuotes.Tables(AppConstants.Tables.Quotes).Rows.count > 0 Then
            Return dsQuotes.Tables(AppConstants.Tables.Quotes).Rows(index).Item(AppConstants.QuoteColumns.Close).ToString.Replace(",", ".")
        Else
            Return ""
        End If
    End Function
    ''' <summary>
    ''' Volume is returned unchanged, without the comma-to-dot swap that the price getters apply.
    ''' </summary>
    Public Function GetVolume(ByVal index As Integer) As String
        If dsQuotes.Tables(AppConstants.Tables.Quotes).Rows.count > 0 Then
            Return dsQuotes.Tables(AppConstants.Tables.Quotes).Rows(index).Item(AppConstants.QuoteColumns.Volume).ToString
        Else
            Return ""
        End If
    End Function

    ''' <summary>
    ''' Adding tables to a DataSet that already holds tables with the same names throws
    ''' DuplicateNameException, which is why the fill methods Reset first.
    ''' </summary>
    Public Sub CreateTables(ByVal ds As DataSet)
        CreateQuotesTable(ds)
        CreateIndicatorsTable(ds)
    End Sub
    ''' <summary>
    ''' Column order matters because the row code writes by position 0 to 6 (ID, date, open, high,
    ''' low, close, volume); inserting a column anywhere but the end shifts every Item(n) write.
    ''' </summary>
    Private Sub CreateQuotesTable(ByVal ds As DataSet)
        'create new table
        Dim createdTB As New DataTable

        createdTB.TableName = "tbl_dados"

        'create new columns
        Dim MyId As New DataColumn()
        Dim MydtaData As New DataColumn()
        Dim MystrOpen As New DataColumn()
        Dim MystrHigh As New DataColumn()
        Dim MystrLow As New DataColumn()
        Dim MystrClose As New DataColumn()
        Dim MystrVolume As New DataColumn()

        'define column types
        MyId.DataType = System.Type.GetType("System.Int32")
        ' The date column is typed DateTime, so strings written to Item(1) are parsed on
        ' assignment and an unparsable value throws.
        MydtaData.DataType = System.Type.GetType("System.DateTime")
        ' Prices and volume are strings, so nothing is parsed until a caller converts them, as
        ' FindHighLow does with CDec.
        MystrOpen.DataType = System.Type.GetType("System.String")
        MystrHigh.DataType = System.Type.GetType("System.String")
        MystrLow.DataType = System.Type.GetType("System.String")
        MystrClose.DataType = System.Type.GetType("System.String")
        MystrVolume.DataType = System.Type.GetType("System.String")

        'define columns names
        MyId.ColumnName = "ID"
        MydtaData.ColumnName = "dtaData"
        MystrOpen.ColumnName = "strOpen"
        MystrHigh.ColumnName = "strHigh"
        MystrLow.ColumnName = "strLow"
        MystrClose.ColumnName = "strClose"
        MystrVolume.ColumnName = "strVolume"

        'add columns to table
        createdTB.Columns.Add(MyId)
        createdTB.Columns.Add(MydtaData)
        createdTB.Columns.Add(MystrOpen)
        createdTB.Columns.Add(MystrHigh)
        createdTB.Columns.Add(MystrLow)
        createdTB.Columns.Add(MystrClose)
        createdTB.Columns.Add(MystrVolume)

        'add table to dataset
        ds.Tables.Add(createdTB)
    End Sub
    ''' <summary>
    ''' Returns the same DataSet it was given, after adding the table to it.
    ''' </summary>
    Private Function CreateIndicatorsTable(ByVal ds As DataSet) As DataSet 'devolve dataset preenchido
        'create new table
        Dim createdTB As New DataTable
        '===========================================================================
        createdTB.TableName = "ym91y269"

        'create new columns
        Dim MyId As New DataColumn()
        Dim MystrMACD As New DataColumn()
        Dim MystrVolumeAD As New DataColumn()
        Dim MystrRSI As New DataColumn()

        Dim MystrGreen As New DataColumn()
        Dim MystrRed As New DataColumn()
        Dim MystrYellow As New DataColumn()

        Dim MystrSTOK As New DataColumn()
        Dim MystrSTOD As New DataColumn()

        'define column types
        MyId.DataType = System.Type.GetType("System.Int32")
        MystrMACD.DataType = System.Type.GetType("System.String")
        MystrVolumeAD.DataType = System.Type.GetType("System.String")
        MystrRSI.DataType = System.Type.GetType("System.String")

        MystrGreen.DataType = System.Type.GetType("System.String")
        MystrRed.DataType = System.Type.GetType("System.String")
        MystrYellow.DataType = System.Type.GetType("System.String")

        MystrSTOK.DataType = System.Type.GetType("System.String")
        MystrSTOD.DataType = System.Type.GetType("System.String")

        'define columns names
        MyId.ColumnName = "ID"
        MystrMACD.ColumnName = "strMACD"
        MystrVolumeAD.ColumnName = "strVolumeAD"
        MystrRSI.ColumnName = "strRSI"
        MystrGreen.ColumnName = "strGreen"
        MystrRed.ColumnName = "strRed"
        MystrYellow.ColumnName = "strYellow"
        MystrSTOK.ColumnName = "strSTOK"
        MystrSTOD.ColumnName = "strSTOD"

        'add columns to table
        createdTB.Columns.Add(MyId)
        createdTB.Columns.Add(MystrMACD)
        createdTB.Columns.Add(MystrVolumeAD)
        createdTB.Columns.Add(MystrRSI)
        createdTB.Columns.Add(MystrGreen)
        createdTB.Columns.Add(MystrRed)
        createdTB.Columns.Add(MystrYellow)

        createdTB.Columns.Add(MystrSTOK)
        createdTB.Columns.Add(MystrSTOD)

        'add table to dataset
        ds.Tables.Add(createdTB)
        Return ds
    End Function

    ''' <summary>
    ''' Scans every quote row, parses High and Low from the getters with CDec, and keeps the first
    ''' row that reaches each extreme because the comparisons are strict. For example, highs 10.5,
    ''' 12, 12 give HighValue 12 at index 1. A non-numeric price throws out to the caller.
    ''' </summary>
    Private Sub FindHighLow()
        'metodo que determina o valor mais baixo assim como o mais alto e o ID correspondente no intervalo de datas desejado
        Dim a As Integer
        Dim high As Decimal = 0
        Dim highID As Integer
        ' With an empty table these seeds are stored unchanged: HighValue 0, LowValue 999999999,
        ' HighIndex 0 and LowIndex 9999.
        Dim low As Decimal = 999999999
        Dim lowID As Integer = 0

        highID = 0
        lowID = 9999

        For a = 0 To (dsQuotes.Tables(AppConstants.Tables.Quotes).Rows.Count - 1)
            Dim highValue As Decimal = CDec(GetHigh(a))
            Dim lowValue As Decimal = CDec(GetLow(a))

            If (highValue > high) Then
                high = highValue
                highID = a
            End If

            If (lowValue < low) Then
                low = lowValue
                lowID = a
            End If
        Next

        HighIndex = highID
        LowIndex = lowID
        HighValue = high
        LowValue = low
    End Sub

    ''' <summary>
    ''' Keeps rows firstIndex to lastIndex inclusive and renumbers their IDs from 0. The loop is
    ''' bounded by this object's row count, but values are read from mApp.Quotes's table.
    ''' </summary>
    Public Sub CutRange(ByVal firstIndex As Integer, ByVal lastIndex As Integer)
        Dim i As Integer
        Dim nr As Integer
        Dim newDS As New DataSet
        Dim values(7) As String
        Dim newRow As DataRow
        nr = 0

        ' The cut is built into a fresh DataSet so the source rows stay readable while the loop
        ' runs.
        CreateTables(newDS)

        ' Every row is visited and tested, so a range past the end just yields fewer rows, and
        ' firstIndex greater than lastIndex yields none.
        For i = 0 To (dsQuotes.Tables(AppConstants.Tables.Quotes).Rows.Count - 1)
            If ((i >= firstIndex) And (i <= lastIndex)) Then
                newRow = newDS.Tables(AppConstants.Tables.Quotes).NewRow
                ' CType to String turns the DateTime into culture-formatted text, which the new
                ' typed column parses back when it is assigned.
                values(1) = CType(mApp.Quotes.dsQuotes.Tables(AppConstants.Tables.Quotes).Rows(i)(AppConstants.QuoteColumns.QuoteDate), String)
                values(2) = CType(mApp.Quotes.dsQuotes.Tables(AppConstants.Tables.Quotes).Rows(i)(AppConstants.QuoteColumns.Open), String)
                values(3) = CType(mApp.Quotes.dsQuotes.Tables(AppConstants.Tables.Quotes).Rows(i)(AppConstants.QuoteColumns.High), String)
                values(4) = CType(mApp.Quotes.dsQuotes.Tables(AppConstants.Tables.Quotes).Rows(i)(AppConstants.QuoteColumns.Low), String)
                values(5) = CType(mApp.Quotes.dsQuotes.Tables(AppConstants.Tables.Quotes).Rows(i)(AppConstants.QuoteColumns.Close), String)
                values(6) = CType(mApp.Quotes.dsQuotes.Tables(AppConstants.Tables.Quotes).Rows(i)(AppConstants.QuoteColumns.Volume), String)
                ' IDs restart at 0; for example, cutting rows 5 to 7 gives IDs 0, 1 and 2.
                newRow.Item(0) = nr
                newRow.Item(1) = values(1)
                newRow.Item(2) = values(2)
                newRow.Item(3) = values(3)
                newRow.Item(4) = values(4)
                newRow.Item(5) = values(5)
                newRow.Item(6) = values(6)
                nr = nr + 1
                newDS.Tables(AppConstants.Tables.Quotes).Rows.Add(newRow)
            End If
        Next
        dsQuotes.reset()
        dsQuotes = newDS.Copy()
        ' The extremes are recomputed over the kept rows only.
        FindHighLow()
    End Sub

    ''' <summary>
    ''' Asks the service for Codigo's current quote as one semicolon line and appends it to
    ''' mApp.Quotes only when its field 1 date is today. An empty or differently dated reply returns
    ''' False. On an exception a message is shown, and because the Catch has no Return the function
    ''' yields the Boolean default, False.
    ''' </summary>
    Public Function GetCurrentQuotes(ByVal Codigo As String) As Boolean
        Dim ws As New easyTradeTool.net.sytes.pribenix.Service(), s As String
        Try
            s = ws.getCurrenteQuotes(mApp.kv39k9.SerialNumber, myBLL.RegHelper.Decrypt(myBLL.RegHelper.Encrypt(My.User.Name)), Codigo)
            If s <> "" Then
                If CDate(myBLL.BLL_Funcoes.ConverteData(s.Split(";")(1))).ToString.Substring(0, 10) = Today Then
                    Return mApp.Quotes.AddCurrentQuoteTXT(s)
                End If
            End If
            Return False
        Catch ex As Exception
            MsgBox("GetCurrentQuotesTXT", MsgBoxStyle.Critical, "Error")
        End Try
    End Function

    ''' <summary>
    ''' Appends a quote line (field 1 date, fields 2 to 5 open, high, low, close) as a new last row,
    ''' provided its date is later than the current last row's date. Returns False on an empty
    ''' table, a date that is not later, or any parse or index error.
    ''' </summary>
    Public Function AddCurrentQuoteTXT(ByVal quote As String) As Boolean 'Devolve TRUE ou FALSE
        Dim row As DataRow
        Dim split As String()

        If dsQuotes.tables(AppConstants.Tables.Quotes).rows.count > 0 Then
            split = quote.Split(";")
            Try
                If CDate(myBLL.BLL_Funcoes.ConverteData(split(1))) > CDate(mApp.Quotes.GetDate(dsQuotes.tables(AppConstants.Tables.Quotes).rows.count - 1)) Then
                    row = dsQuotes.Tables(AppConstants.Tables.Quotes).NewRow()
                    ' The ID is the current row count, so with 250 rows (IDs 0 to 249) the new row
                    ' gets 250.
                    row.item(0) = RowCount()
                    ' The row is stamped with Today, not with the quote's own date, and its volume
                    ' is copied from the current last row.
                    row.item(1) = Today
                    row.item(2) = split(2)
                    row.item(3) = split(3)
                    row.item(4) = split(4)
                    row.item(5) = split(5)
                    row.item(6) = GetVolume(dsQuotes.tables(AppConstants.Tables.Quotes).rows.count - 1)
                    ' The Add is skipped when the last row is already dated Today, yet True is
                    ' still returned, so a repeat call on the same day reports success without
                    ' adding a row.
                    If Not dsQuotes.Tables(AppConstants.Tables.Quotes).Rows(CDbl(RowCount()) - 1)(AppConstants.QuoteColumns.QuoteDate) = Today Then
                        dsQuotes.Tables(AppConstants.Tables.Quotes).Rows.Add(row)
                    End If
                    Return True
                Else
                    Return False
                End If
            Catch ex As Exception
                Return False
            End Try
        Else
            Return False
        End If
    End Function
    ''' <summary>
    ''' Appends a row dated tomorrow. Prices are converted to comma decimals to match stored rows.
    ''' The row count comes from this object, while the row is added to mApp.Quotes's table.
    ''' </summary>
    Public Sub AddCustomDay(ByVal open As String, ByVal high As String, ByVal low As String, ByVal close As String, ByVal volume As String)
        Dim row As DataRow
        row = mApp.Quotes.dsQuotes.Tables(AppConstants.Tables.Quotes).NewRow()
        row.item(0) = RowCount()
        row.item(1) = DateAdd(DateInterval.Day, 1, Today)
        row.item(2) = open.Replace(".", ",")
        row.item(3) = high.Replace(".", ",")
        row.item(4) = low.Replace(".", ",")
        row.item(5) = close.Replace(".", ",")
        row.item(6) = volume
        ' A row is added only when the last row of this object's table is not dated Today; for
        ' example, after AddCurrentQuoteTXT has stored today's quote, no custom day is appended.
        If Not dsQuotes.Tables(AppConstants.Tables.Quotes).Rows(CDbl(RowCount()) - 1)(AppConstants.QuoteColumns.QuoteDate) = Today Then
            mApp.Quotes.dsQuotes.Tables(AppConstants.Tables.Quotes).Rows.Add(row)
        End If
    End Sub
    '
    '==========================================================================================================================
    '
    Public Function GetWeightsAndSymbols() As Boolean
        Dim values(3) As String
        GetWeightsAndSymbols = False
        Dim ws As New easyTradeTool.net.sytes.pribenix.Service()
        Try
            values = ws.getData_v122(mApp.kv39k9.SerialNumber, myBLL.RegHelper.Decrypt(myBLL.RegHelper.Encrypt(My.User.Name)))
            ServiceWeights = values(0)
            ServiceSymbols = values(1)
            If values(0) = "" And values(1) = "" Then
                MsgBox("Could not establish communication with the server")
            End If

            Dim symbols As New List(Of String)
            ' Entries 0, 2, 4 and so on of the semicolon list are taken, e.g. "A;x;B;y" gives A
            ' and B.
            For i As Integer = 0 To (ServiceSymbols.split(";").Length - 1) Step 2 'only devolve array de cdigos
                symbols.Add(ServiceSymbols.split(";")(i))
            Next
            ' Empty weights are skipped because splitting "" gives a single element, and
            ' actualizaPesos would then fail at weights(1).
            If Not ServiceWeights = "" Then
                actualizaPesos(ServiceWeights)
            End If
            mApp.kv39k9.SampleCodes = CStr(ServiceSymbols)
            mApp.kv39k9.SaveConfig()
            Return True
        Catch ex As Exception
            MsgBox("Service Temporarily Unavailable. Please try later.")
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Expects at least 11 comma-separated values in a fixed order, from index 0 for WeightRSI to
    ''' index 10 for UpperYellowLimit. Each kv39k9 member is assigned only when it differs from the
    ''' incoming text. Fewer values throw IndexOutOfRangeException partway, leaving the earlier
    ''' members already updated.
    ''' </summary>
    Private Sub actualizaPesos(ByVal pesos As String)
        Dim weights() As String = pesos.Split(",")
        If mApp.kv39k9.WeightRSI <> weights(0) Then
            mApp.kv39k9.WeightRSI = weights(0)
        End If
        If mApp.kv39k9.WeightMACD <> weights(1) Then
            mApp.kv39k9.WeightMACD = weights(1)
        End If
        If mApp.kv39k9.WeightVolumeAD <> weights(2) Then
            mApp.kv39k9.WeightVolumeAD = weights(2)
        End If
        If mApp.kv39k9.WeightFastSTO <> weights(3) Then
            mApp.kv39k9.WeightFastSTO = weights(3)
        End If
        If mApp.kv39k9.WeightLastRSI <> weights(4) Then
            mApp.kv39k9.WeightLastRSI = weights(4)
        End If
        If mApp.kv39k9.WeightLastMACD <> weights(5) Then
            mApp.kv39k9.WeightLastMACD = weights(5)
        End If
        If mApp.kv39k9.WeightLastVolumeAD <> weights(6) Then
            mApp.kv39k9.WeightLastVolumeAD = weights(6)
        End If
        If mApp.kv39k9.WeightLastFastSTO <> weights(7) Then
            mApp.kv39k9.WeightLastFastSTO = weights(7)
        End If
        If mApp.kv39k9.WeightLastPrice <> weights(8) Then
            mApp.kv39k9.WeightLastPrice = weights(8)
        End If
        If mApp.kv39k9.LowerYellowLimit <> weights(9) Then
            mApp.kv39k9.LowerYellowLimit = weights(9)
        End If
        If mApp.kv39k9.UpperYellowLimit <> weights(10) Then
            mApp.kv39k9.UpperYellowLimit = weights(10)
        End If
    End Sub

    ''' <summary>
    ''' Stops at the first Nothing entry in lista. Each symbol's lines are reversed before being
    ''' saved to Dados\&lt;symbol&gt;.txt, relative to the working directory.
    ''' </summary>
    Public Sub getDataTXT(ByVal lista() As String, ByVal DataDe As Date, ByVal DataAte As Date)
        Dim symbol As String = String.Empty
        Dim percent As Integer = 0
        Dim b As Integer
        Try
            ' The step is rounded to Integer, so 4 symbols give 100/4 - 1 = 24 and one symbol
            ' gives 99. An empty list makes the Double division return Infinity, whose conversion
            ' to Integer overflows into the Catch.
            percent = (100 / (lista.Length) - 1)

            'trigger progress change
            RaiseEvent ProgressChanged(percent, 0)
            For b = 0 To (lista.Length - 1)
                If Not lista(b) Is Nothing Then
                    'trigger progress change
                    RaiseEvent ProgressChanged(0, 1)

                    symbol = lista(b)
                    Dim ws As New easyTradeTool.net.sytes.pribenix.Service()
                    ' The dates are passed as text through CStr, so the service receives them in
                    ' the current culture's format.
                    Dim s() As String = ws.getQuotes(mApp.kv39k9.SerialNumber, myBLL.RegHelper.Decrypt(myBLL.RegHelper.Encrypt(My.User.Name)), symbol, CStr(DataDe), CStr(DataAte))
                    Dim s1 As New List(Of String)
                    ' On a Nothing reply a message is shown, but the empty list is still saved
                    ' below, leaving an empty file for that symbol.
                    If Not s Is Nothing Then
                        For i As Integer = s.Length - 1 To 0 Step -1
                            s1.Add(s(i))
                        Next
                    Else
                        MsgBox("Download Failed for " & symbol & ". Probably the title is not available for download.", MsgBoxStyle.Critical)
                    End If

                    ' A False result from SaveTextFile only shows a message, and the loop goes on
                    ' to the next symbol.
                    If Not Helpers.SaveTextFile("Dados\" & symbol & ".txt", s1) Then MsgBox("Falha na gravao do ficheiro " & symbol + ".txt")
                Else
                    Exit For
                End If
            Next

            'trigger progress changed
            RaiseEvent ProgressChanged(0, 100)

            ' The start date is saved as the download date and persisted by SaveConfig.
            mApp.kv39k9.DownloadDate = Format(DataDe, "dd-MM-yyyy HH:mm:ss")
            mApp.kv39k9.SaveConfig()
        Catch ex As Exception
            ' An exception ends the whole loop; symbol names the one in progress, and DownloadDate
            ' is not updated.
            MsgBox("Download Failed for " & symbol & ". Probably the title is not available for download.", MsgBoxStyle.Critical)
        End Try
    End Sub

    ''' <summary>
    ''' Each list entry is "filename;ticker". The ticker goes into a query URL built on
    ''' UrlDownloadQuotes, and the response is saved as Dados\&lt;filename&gt;.csv, overwriting any
    ''' older file. Unlike getDataTXT, a Nothing entry is skipped instead of ending the loop.
    ''' </summary>
    Public Sub getDataCSV(ByVal lista() As String, ByVal DataDe As Date, ByVal DataAte As Date)
        Dim sym As String = String.Empty
        Dim symbol As String = String.Empty
        Dim percent As Integer = 0
        Dim dayStart As String
        Dim monthStart As String
        Dim yearStart As String
        Dim dayEnd As String
        Dim monthEnd As String
        Dim yearEnd As String
        Dim b As Integer

        Try
            dayStart = DataDe.Day
            ' Months are sent zero-based, so 25 October 2007 gives a=9, b=25 and c=2007.
            monthStart = DataDe.Month - 1
            yearStart = DataDe.Year
            dayEnd = DataAte.Day
            monthEnd = DataAte.Month - 1
            yearEnd = DataAte.Year
            percent = (100 / (lista.Length) - 1)

            'trigger progress change
            RaiseEvent ProgressChanged(percent, 0)
            ' The URL base is read through My.Forms.v8.yw92y19 rather than through mApp.
            Dim strURL As String = My.Forms.v8.yw92y19.kv39k9.UrlDownloadQuotes
            Dim burl As String = String.Empty
            For b = 0 To (lista.Length - 1)
                If Not lista(b) Is Nothing Then
                    'trigger progress change
                    RaiseEvent ProgressChanged(0, 1)

                    sym = lista(b).Split(";")(0)
                    symbol = lista(b).Split(";")(1)
                    burl = strURL + symbol + "&a=" + monthStart + "&b=" + dayStart + "&c=" + yearStart + "&d=" + monthEnd + "&e=" + dayEnd + "&f=" + yearEnd + "&g=d&ignore=.csv"

                    Try
                        ' A first attempt with a 1000 ms timeout is retried once with 4000 ms; a
                        ' second failure goes to the outer Catch and stops the remaining symbols.
                        My.Computer.Network.DownloadFile(burl, "Dados\" & sym & ".csv", "", "", False, 1000, True)
                    Catch ex As Exception
                        My.Computer.Network.DownloadFile(burl, "Dados\" & sym & ".csv", "", "", False, 4000, True)
                    End Try
                End If
            Next

            'trigger progress changed
            RaiseEvent ProgressChanged(0, 100)

            ' As in getDataTXT, the start date is stored as DownloadDate only after all symbols
            ' were processed.
            mApp.kv39k9.DownloadDate = Format(DataDe, "dd-MM-yyyy HH:mm:ss")
            mApp.kv39k9.SaveConfig()
        Catch ex As Exception
            MsgBox("Download Failed for " & sym & ". Probably the title is not available for download.", MsgBoxStyle.Critical)
        End Try
    End Sub

    Public Function fillDataSetFromCSV() As Boolean
        Dim ds As New DataSet, nr As Integer
        Dim ID As Integer
        Dim results() As String
        Dim newRow As DataRow
        CreateQuotesTable(ds)
        CreateIndicatorsTable(ds)

        Try
            If System.IO.File.Exists(FileName) Then
                ID = FreeFile()
                nr = 0
                FileOpen(ID, FileName, OpenMode.Input)
                Do While Not EOF(ID)
                    Dim value As String = LineInput(ID)
                    If nr > 0 Then ' toma nota que os dados no csv tm a header na primeira linha
                        results = Split(value, ",")
                        newRow = ds.Tables(AppConstants.Tables.Quotes).NewRow()
                        ' IDs start at 1 here because nr also counts the header line;
                        ' invertDataset renumbers them afterwards.
                        newRow(0) = nr

                        ' The date is shortened to a date-only string and then parsed again by the
                        ' DateTime column when assigned.
                        newRow(1) = FormatDateTime(CDate(results(0)), DateFormat.ShortDate)

                        newRow(2) = results(1)
                        newRow(3) = results(2)
                        newRow(4) = results(3)
                        newRow(5) = results(4)
                        ' A line with fewer than six fields throws here and aborts the whole load.
                        newRow(6) = results(5)
                        ds.Tables(AppConstants.Tables.Quotes).Rows.Add(newRow)
                    End If
                    nr = nr + 1
                Loop
                FileClose(ID)
            End If

            'inverte os dados no dataset
            dsQuotes.Reset()
            CreateQuotesTable(dsQuotes)
            CreateIndicatorsTable(dsQuotes)

            ' Copy gives dsQuotes a DataSet of its own, separate from the local one built in this
            ' method.
            dsQuotes = invertDataset(ds).Copy()
            FindHighLow()
            Return True
        Catch ex As Exception
            ' A line that fails to read leaves the file open unless it is closed here.
            FileClose(ID)
            MsgBox("Unable to fill dataset", MsgBoxStyle.Information)
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Parses semicolon lines into the quote table, converting field 0 through
    ''' myBLL.BLL_Funcoes.ConverteData, and then reverses the rows via invertDataset. True is
    ''' returned only when the file existed; a missing file leaves an empty table and returns False.
    ''' </summary>
    Public Function fillDataSetFromTXT() As Boolean
        Dim ds As New DataSet
        Dim myDate As String
        Dim results(6) As String
        Dim newRow As DataRow
        Dim boolPode As Boolean = False
        CreateQuotesTable(ds)
        CreateIndicatorsTable(ds)
        Dim myList As New List(Of String)

        Try
            If System.IO.File.Exists(FileName) Then
                ' Existence is checked on this object's FileName, but the list is loaded from
                ' mApp.Quotes.FileName.
                myList = Helpers.LoadTextFile(mApp.Quotes.FileName, boolPode)

                For i As Integer = 0 To myList.Count - 1
                    results = myList(i).Split(";")
                    newRow = ds.Tables(AppConstants.Tables.Quotes).NewRow()
                    newRow(0) = i

                    If IsDBNull(results(0)) Then myDate = "" Else myDate = IIf(results(0) = "", "", myBLL.BLL_Funcoes.ConverteData(results(0)))
                    ' A blank or unparsable date leaves Item(1) as DBNull instead of failing the
                    ' row.
                    If IsDate(myDate) Then newRow(1) = CDate(myDate)

                    newRow(2) = results(1)
                    newRow(3) = results(2)
                    newRow(4) = results(3)
                    newRow(5) = results(4)
                    newRow(6) = results(5)
                    ds.Tables(AppConstants.Tables.Quotes).Rows.Add(newRow)
                Next
                boolPode = True
            End If

            'inverte os dados no dataset
            dsQuotes.Reset()
            CreateQuotesTable(dsQuotes)
            CreateIndicatorsTable(dsQuotes)

            dsQuotes = invertDataset(ds).Copy()
            FindHighLow()
            Return boolPode
        Catch ex As Exception
            MsgBox("Unable to fill dataset", MsgBoxStyle.Information)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Reverses row order and renumbers from 0, e.g. with 3 rows the last source row gets ID 0.
    ''' Dots become commas in every column. On error, the error is shown and thrown on to the
    ''' caller, so no partial data set is returned.
    ''' </summary>
    Private Function invertDataset(ByVal ds As DataSet) As DataSet
        Dim r As DataRow
        ' total is the last row index; with an empty table it is -1 and the loop does not run.
        Dim invertedDS As New DataSet, total As Integer = ds.Tables(AppConstants.Tables.Quotes).Rows.Count - 1
        CreateTables(invertedDS)

        Try
            For i As Integer = total To 0 Step -1
                r = invertedDS.Tables(AppConstants.Tables.Quotes).NewRow
                r.Item(0) = total - i
                ' The date is read back as text and parsed again by the new DateTime column, so
                ' this replacement also applies to its formatted text.
                r.Item(1) = ds.Tables(AppConstants.Tables.Quotes).Rows(i).Item(1).ToString.Replace(".", ",")
                r.Item(2) = ds.Tables(AppConstants.Tables.Quotes).Rows(i).Item(2).ToString.Replace(".", ",")
                r.Item(3) = ds.Tables(AppConstants.Tables.Quotes).Rows(i).Item(3).ToString.Replace(".", ",")
                r.Item(4) = ds.Tables(AppConstants.Tables.Quotes).Rows(i).Item(4).ToString.Replace(".", ",")
                r.Item(5) = ds.Tables(AppConstants.Tables.Quotes).Rows(i).Item(5).ToString.Replace(".", ",")
                r.Item(6) = ds.Tables(AppConstants.Tables.Quotes).Rows(i).Item(6).ToString.Replace(".", ",")
                invertedDS.Tables(AppConstants.Tables.Quotes).Rows.Add(r)
            Next
        Catch ex As Exception
            MsgBox("Error reading datafile")
            Throw
        End Try
        Return invertedDS
    End Function

    ''' <summary>
    ''' The download methods raise this as (step, 0) once at the start, (0, 1) for each symbol, and
    ''' (0, 100) at the end.
    ''' </summary>
    Public Event ProgressChanged(ByVal percent As Integer, ByVal increment As Integer)

End Class
End Namespace
