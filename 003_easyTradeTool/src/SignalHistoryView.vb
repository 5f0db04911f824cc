' Shows a read-only grid that pairs each quote row (date, open, high, low, close) with the
' indicator row at the same position. On load the form takes its data holder from
' My.Forms.v8.yw92y19, hides seven of the command bar's buttons and calls LoadGrid. LoadGrid gets
' an empty ten-column table from CreateTable, copies the rows into it and binds it to
' DataGridView1. The command bar's Close event shuts the form.
Namespace easyTradeTool
Public Class SignalHistoryView

    ''' <summary>
    ''' Assigned on load before LoadGrid runs; LoadGrid reads dsQuotes through it.
    ''' </summary>
    Dim mainData As de12d1

    Private Sub SignalHistoryView_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        mainData = My.Forms.v8.yw92y19
        ' Hides these seven buttons; the command bar's Close event is still handled by CloseForm.
        UserCmdEditarSoGrava1.MostraBotaoAdd = False
        UserCmdEditarSoGrava1.MostraBotaoReceive = False
        UserCmdEditarSoGrava1.MostraBotaoSend = False
        UserCmdEditarSoGrava1.MostraBotaoSave = False
        UserCmdEditarSoGrava1.MostraBotaoPrint = False
        UserCmdEditarSoGrava1.MostraBotaoPreview = False
        UserCmdEditarSoGrava1.MostraBotaoRefresh = False

        LoadGrid()


    End Sub
    ''' <summary>
    ''' Rebuilds a fresh DataSet on each call, so the grid always shows a new copy rather than the
    ''' source tables themselves.
    ''' </summary>
    Private Sub LoadGrid()
        ' Grid columns come from the designer, so each one needs a DataPropertyName matching a
        ' column name set in CreateTable.
        DataGridView1.AutoGenerateColumns = False
        ' Column index 1 must be the date column; the "d" format shows it as a short date.
        DataGridView1.Columns(1).DefaultCellStyle.Format = "d"
        Dim ds As New DataSet
        ds = CreateTable(ds)

        ' Rows are copied only when exactly two tables exist and both have rows; otherwise the
        ' grid binds to an empty table.
        If mainData.Quotes.dsQuotes.Tables.count = 2 Then
            Dim myrow As DataRow

            If mainData.Quotes.dsQuotes.Tables(AppConstants.Tables.Quotes).Rows.Count > 0 And mainData.Quotes.dsQuotes.Tables(AppConstants.Tables.Indicators).Rows.Count > 0 Then
                ' Walks the quote rows and reads the indicator row with the same index, so the
                ' indicator table needs at least as many rows as the quote table. Row y gets ID y,
                ' starting at 0.
                For y As Integer = 0 To mainData.Quotes.dsQuotes.Tables(AppConstants.Tables.Quotes).Rows.Count() - 1

                    myrow = ds.Tables(0).NewRow()
                    myrow(0) = y
                    myrow(1) = mainData.Quotes.dsQuotes.Tables(AppConstants.Tables.Quotes).rows(y)(AppConstants.QuoteColumns.QuoteDate)
                    ' Target columns are String typed, so each value is stored as text; sorting
                    ' then compares text, putting "10" before "9".
                    myrow(2) = mainData.Quotes.dsQuotes.Tables(AppConstants.Tables.Quotes).rows(y)(AppConstants.QuoteColumns.Open)
                    myrow(3) = mainData.Quotes.dsQuotes.Tables(AppConstants.Tables.Quotes).rows(y)(AppConstants.QuoteColumns.High)
                    myrow(4) = mainData.Quotes.dsQuotes.Tables(AppConstants.Tables.Quotes).rows(y)(AppConstants.QuoteColumns.Low)
                    myrow(5) = mainData.Quotes.dsQuotes.Tables(AppConstants.Tables.Quotes).rows(y)(AppConstants.QuoteColumns.Close)
                    myrow(6) = mainData.Quotes.dsQuotes.Tables(AppConstants.Tables.Indicators).rows(y)(AppConstants.IndicatorColumns.Green)
                    myrow(7) = mainData.Quotes.dsQuotes.Tables(AppConstants.Tables.Indicators).rows(y)(AppConstants.IndicatorColumns.Rsi)
                    myrow(8) = mainData.Quotes.dsQuotes.Tables(AppConstants.Tables.Indicators).rows(y)(AppConstants.IndicatorColumns.Macd)
                    myrow(9) = mainData.Quotes.dsQuotes.Tables(AppConstants.Tables.Indicators).rows(y)(AppConstants.IndicatorColumns.StochD)

                    ds.Tables(0).Rows.Add(myrow)


                Next
            End If

        End If


        ' The table is named "table"; looking it up as "Table" still finds it because the table
        ' collection falls back to a case-insensitive match.
        DataGridView1.DataSource = ds.Tables("Table")
    End Sub
    ''' <summary>
    ''' Column order matters, since LoadGrid fills new rows by positions 0 to 9 rather than by name.
    ''' </summary>
    Private Function CreateTable(ByVal ds As DataSet) As DataSet
        Dim table As New DataTable
        Dim colID As DataColumn, colDate As DataColumn, colOpen As DataColumn, colHigh As DataColumn, colLow As DataColumn, colClose As DataColumn, colSinal As DataColumn, colRSI As DataColumn, colMACD As DataColumn, colSTO As DataColumn
        table.TableName = "table"

        colID = New DataColumn
        colDate = New DataColumn
        colOpen = New DataColumn
        colHigh = New DataColumn
        colLow = New DataColumn
        colClose = New DataColumn
        colSinal = New DataColumn
        colRSI = New DataColumn
        colMACD = New DataColumn
        colSTO = New DataColumn



        colID.DataType = System.Type.GetType("System.Int32")
        colDate.DataType = System.Type.GetType("System.DateTime")
        colOpen.DataType = System.Type.GetType("System.String")
        colHigh.DataType = System.Type.GetType("System.String")
        colLow.DataType = System.Type.GetType("System.String")
        colClose.DataType = System.Type.GetType("System.String")
        colSinal.DataType = System.Type.GetType("System.String")
        colRSI.DataType = System.Type.GetType("System.String")
        colMACD.DataType = System.Type.GetType("System.String")
        colSTO.DataType = System.Type.GetType("System.String")

        colID.ColumnName = "ID"
        colDate.ColumnName = "dtaData"
        colOpen.ColumnName = "strOpen"
        colHigh.ColumnName = "strHigh"
        colLow.ColumnName = "strLow"
        colClose.ColumnName = "strClose"
        colSinal.ColumnName = "strSinal"
        colRSI.ColumnName = "strRSI"
        colMACD.ColumnName = "strMACD"
        colSTO.ColumnName = "strSTO"

        table.Columns.Add(colID)
        table.Columns.Add(colDate)
        table.Columns.Add(colOpen)
        table.Columns.Add(colHigh)
        table.Columns.Add(colLow)
        table.Columns.Add(colClose)
        table.Columns.Add(colSinal)
        table.Columns.Add(colRSI)
        table.Columns.Add(colMACD)
        table.Columns.Add(colSTO)

        ds.Tables.Add(table)


        Return ds
    End Function
    ''' <summary>
    ''' Handles the command bar's Close event.
    ''' </summary>
    Private Sub CloseForm() Handles UserCmdEditarSoGrava1.Close
        Me.Close()
    End Sub

End Class
End Namespace
