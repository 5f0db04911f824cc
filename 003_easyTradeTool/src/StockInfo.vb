Imports System.Windows.Forms
Imports System
Imports Microsoft.Reporting.WinForms

Namespace easyTradeTool
''' <summary>
''' Holds one quote's open, high, low, close and volume as strings, filled from the last row of the
''' quotes table by LoadLastQuote; initialize must run first because LoadLastQuote reads through
''' mApplication.
''' </summary>
Public Class StockInfo
    'Variables declaration
    Dim mOpen As String = String.Empty
    ''' <summary>
    ''' Each field starts as an empty string, so the getters return "" until LoadLastQuote or a
    ''' setter assigns a value.
    ''' </summary>
    Dim mHigh As String = String.Empty
    Dim mLow As String = String.Empty
    Dim mClose As String = String.Empty
    Dim mVolume As String = String.Empty
    Dim mLastClose As String = String.Empty
    Dim mApplication As de12d1
    Public Sub initialize(ByVal apl As de12d1)
        mApplication = apl
    End Sub

    Public Property Open() As Object
        Get
            Return mOpen
        End Get
        Set(ByVal value As Object)
            ' The setters accept any object and store CStr of it, so a number is kept as its
            ' string form and a DBNull value raises InvalidCastException.
            mOpen = CStr(value)
        End Set
    End Property

    Public Property High() As Object
        Get
            Return mHigh
        End Get
        Set(ByVal value As Object)
            mHigh = CStr(value)
        End Set
    End Property

    Public Property Low() As Object
        Get
            Return mLow
        End Get
        Set(ByVal value As Object)
            mLow = CStr(value)
        End Set
    End Property

    Public Property Close() As Object
        Get
            Return mClose
        End Get
        Set(ByVal value As Object)
            mClose = CStr(value)
        End Set
    End Property

    Public Property Volume() As Object
        Get
            Return mVolume
        End Get
        Set(ByVal value As Object)
            mVolume = CStr(value)
        End Set
    End Property
    Public Property pLastClose() As Object
        Get
            Return mLastClose
        End Get
        Set(ByVal value As Object)
            mLastClose = CStr(value)
        End Set
    End Property

    Public Sub LoadLastQuote()
        If mApplication.Quotes.dsQuotes.tables.count > 0 Then
            ' Index of the last row. With one row this is 0 and the test below leaves every field
            ' unchanged, so at least two rows are needed.
            Dim lastRow = mApplication.Quotes.dsQuotes.Tables(AppConstants.Tables.Quotes).Rows.Count - 1
            If lastRow > 0 Then
                Open = mApplication.Quotes.GetOpen(lastRow)
                High = mApplication.Quotes.GetHigh(lastRow)
                Low = mApplication.Quotes.GetLow(lastRow)
                Close = mApplication.Quotes.GetClose(lastRow)
                Volume = mApplication.Quotes.GetVolume(lastRow)

                ' pLastClose gets the same closing value as Close, read from the same row.
                pLastClose = mApplication.Quotes.GetClose(lastRow)

            End If
        End If

    End Sub


End Class
End Namespace
