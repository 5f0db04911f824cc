Namespace easyTradeTool
Public Class de12d1
    'Funçoes Boas
    Private _component1 As indicator
    Private _component2 As Users
    Private _component3 As StockInfo
    Private _component4 As QuoteData

    ''' <summary>
    ''' Built once when the instance is created; the trailing backslash lets callers append a file
    ''' name directly.
    ''' </summary>
    Public AppPath As String = Application.StartupPath & "\"

    ''' <summary>
    ''' These properties only read and write their backing fields; assigning a new component here
    ''' does not call its initialize.
    ''' </summary>
    Public Property Indicators() As indicator
        Get
            Return _component1
        End Get
        Set(ByVal value As indicator)
            _component1 = value
        End Set
    End Property

    Public Property kv39k9() As Users
        Get
            Return _component2
        End Get
        Set(ByVal value As Users)
            _component2 = value
        End Set
    End Property

    Public Property LastQuote() As StockInfo
        Get
            Return _component3
        End Get
        Set(ByVal value As StockInfo)
            _component3 = value
        End Set
    End Property

    Public Property Quotes() As QuoteData
        Get
            Return _component4
        End Get
        Set(ByVal value As QuoteData)
            _component4 = value
        End Set
    End Property

    ''' <summary>
    ''' Creates the four components and hands each this instance, so they can reach one another
    ''' through it. On a first call, later properties are still Nothing while an earlier component's
    ''' initialize runs.
    ''' </summary>
    Public Sub w84w12()
        'Construtor inicializador
        Indicators = New indicator
        ' The property is assigned before initialize, so that component can already find itself
        ' through Me.
        Indicators.initialize(Me)
        kv39k9 = New Users
        kv39k9.initialize(Me)
        LastQuote = New StockInfo
        LastQuote.initialize(Me)
        Quotes = New QuoteData
        Quotes.initialize(Me)
    End Sub
End Class
End Namespace
