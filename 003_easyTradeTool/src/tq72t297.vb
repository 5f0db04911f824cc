Namespace easyTradeTool
''' <summary>
''' Keys of the quotes DataSet that QuoteData builds: the position of each table, and the position of
''' each column in the quotes table (CreateQuotesTable) and in the indicators table
''' (CreateIndicatorsTable).
''' </summary>
Public Module tq72t297
    Public Class oh54o267
        Public Const tc71t268 As Integer = 0
        Public Const ym91y269 As Integer = 1
    End Class
    Public Class us74u270
        Public Const wk82w272 As Integer = 1
        Public Const ny50n273 As Integer = 2
        Public Const uw74u274 As Integer = 3
        Public Const as2a275 As Integer = 4
        Public Const en16e276 As Integer = 5
        Public Const tl72t277 As Integer = 6
    End Class
    Public Class tp73t285
        Public Const hr28h286 As Integer = 1
        Public Const is31i288 As Integer = 3
        Public Const ct8c289 As Integer = 4
        Public Const tg71t293 As Integer = 8
    End Class
End Module
End Namespace
