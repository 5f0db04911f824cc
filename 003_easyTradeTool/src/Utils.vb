Imports System.Globalization

Namespace easyTradeTool
Public Module Utils
    ''' <summary>
    ''' Reads a number written with "." or "," as its decimal point, whatever the current culture:
    ''' "12,5" and "12.5" both give 12.5. The value is not rounded.
    ''' </summary>
    Public Function ToDecimalValue(ByVal value As String) As Decimal
        Return Decimal.Parse(value.Replace(",", "."), NumberStyles.Float, CultureInfo.InvariantCulture)
    End Function
End Module
End Namespace
