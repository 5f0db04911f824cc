Namespace easyTradeTool.bd1DataSetTableAdapters
''' <summary>
''' Table adapter the chart window's designer places for tbl_Dados. The quotes are read from the
''' data files by QuoteData, so the adapter holds only its fill setting.
''' </summary>
Public Class tbl_DadosTableAdapter
    Inherits System.ComponentModel.Component

    Public Property ClearBeforeFill As Boolean
End Class
End Namespace
