' Groups the enumerations the tool uses for trade direction, time periods, chart display, filters
' and report ranges. They hold no logic, and since none sets explicit values, each member's number
' is its position, starting at zero.
Namespace easyTradeTool
    Public Module TradeEnums
        Enum TradeSide
            Buy
            Sell
        End Enum
        ''' <summary>
        ''' Unlike PeriodInterval, this starts with None, so a value of zero means None here but
        ''' Daily in PeriodInterval.
        ''' </summary>
        Enum PeriodType
            None
            Daily
            Weekly
            Monthly
            Quarterly
            Yearly
            Custom
        End Enum
        Enum PeriodInterval
            Daily
            Weekly
            Monthly
            Quarterly
            Yearly
            Custom
        End Enum
        Enum ChartPeriod
            Intraday
            Daily
            Weekly
            Monthly
            Quarterly
            Yearly
        End Enum
        Enum ChartStyle
            Line
            Candle
            Bar
        End Enum
        Enum FilterType
            None
            All
            CustomRange
            Selected
            Code
            Name
            Market
            Sector
            Currency
        End Enum
        Enum ReportPeriod
            None
            Daily
            Weekly
            Monthly
            Quarterly
            Yearly
            Range
            Selected
            All
            Other
        End Enum
    End Module
End Namespace
