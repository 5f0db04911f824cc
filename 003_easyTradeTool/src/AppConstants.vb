Namespace easyTradeTool
''' <summary>
''' Keys of the quotes DataSet that QuoteData builds: the position of each table, and the position of
''' each column in the quotes table (CreateQuotesTable) and in the indicators table
''' (CreateIndicatorsTable).
''' </summary>
Public Module AppConstants
    Public Class Tables
        Public Const Quotes As Integer = 0
        Public Const Indicators As Integer = 1
    End Class
    Public Class QuoteColumns
        Public Const QuoteDate As Integer = 1
        Public Const Open As Integer = 2
        Public Const High As Integer = 3
        Public Const Low As Integer = 4
        Public Const Close As Integer = 5
        Public Const Volume As Integer = 6
    End Class
    Public Class IndicatorColumns
        Public Const Macd As Integer = 1
        Public Const Rsi As Integer = 3
        Public Const Green As Integer = 4
        Public Const StochD As Integer = 8
    End Class
End Module
End Namespace
