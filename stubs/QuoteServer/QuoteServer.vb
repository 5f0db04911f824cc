' Stand-in for the quote web service (net.sytes.pribenix.Service) and for the CSV quotes address,
' neither of which can be reached here. It listens on 127.0.0.1 at the port given on its command
' line (8765 when none) and answers the three SOAP operations the program calls (getData_v122,
' getQuotes, getCurrenteQuotes, document/literal) and GET /quotes?s=SYMBOL&a=..&f=.. with a CSV
' file. Quotes come from one rule per symbol, so every day has one quote, the same on every call.
' It checks no licence and grants none.
Imports System.Globalization
Imports System.Net
Imports System.Xml.Linq

Module QuoteServer

    Private ReadOnly Ns As XNamespace = "http://tradequotes.example/"
    Private ReadOnly SoapNs As XNamespace = "http://schemas.xmlsoap.org/soap/envelope/"
    Private ReadOnly Inv As CultureInfo = CultureInfo.InvariantCulture

    ''' <summary>Symbols served, as code;name pairs.</summary>
    Public Const Symbols As String = "AAA;Alpha Industries;BBB;Beta Energy;CCC;Gamma Retail"

    ''' <summary>Signal weights (RSI, MACD, Volume A/D, fast STO, their four trends, price trend)
    ''' and the lower and upper yellow limits.</summary>
    Public Const Weights As String = "15,15,10,10,10,10,10,10,10,40,60"

    Sub Main(ByVal args() As String)
        Dim port As String = If(args.Length > 0, args(0), "8765")
        Dim listener As New HttpListener
        listener.Prefixes.Add("http://127.0.0.1:" & port & "/")
        listener.Start()
        Console.WriteLine("Quote server listening on 127.0.0.1:" & port)
        Do
            Dim context As HttpListenerContext = listener.GetContext()
            Try
                Answer(context)
            Catch ex As Exception
                context.Response.StatusCode = 500
            End Try
            context.Response.Close()
        Loop
    End Sub

    Private Sub Answer(ByVal context As HttpListenerContext)
        Dim response As HttpListenerResponse = context.Response
        Dim body As String
        If context.Request.HttpMethod = "GET" Then
            body = CsvFile(context.Request.QueryString)
            If body Is Nothing Then
                response.StatusCode = 404
                Exit Sub
            End If
            response.ContentType = "text/csv"
        Else
            Dim request As String = New IO.StreamReader(context.Request.InputStream).ReadToEnd()
            Dim call1 As XElement = XDocument.Parse(request).Root.Element(SoapNs + "Body").Elements().First()
            body = New XElement(SoapNs + "Envelope", New XAttribute(XNamespace.Xmlns + "soap", SoapNs.NamespaceName),
                New XElement(SoapNs + "Body", SoapAnswer(call1))).ToString(SaveOptions.DisableFormatting)
            response.ContentType = "text/xml; charset=utf-8"
        End If
        Dim bytes As Byte() = Text.Encoding.UTF8.GetBytes(body)
        response.ContentLength64 = bytes.Length
        response.OutputStream.Write(bytes, 0, bytes.Length)
    End Sub

    ''' <summary>The operation's response element; a Nothing result is left out, which the client
    ''' reads as Nothing.</summary>
    Private Function SoapAnswer(ByVal call1 As XElement) As XElement
        Dim name As String = call1.Name.LocalName
        Dim arg = Function(n As String) CStr(call1.Element(Ns + n))
        Dim result As Object
        Select Case name
            Case "getData_v122"
                result = New String() {Weights, Symbols}
            Case "getQuotes"
                result = QuoteLines(arg("Codigo"), CDate(arg("dataIni")), CDate(arg("dataFinal")))
            Case "getCurrenteQuotes"
                If IsKnown(arg("Codigo")) Then result = arg("Codigo") & ";" & QuoteLine(arg("Codigo"), Today) Else result = Nothing
            Case Else
                Throw New ArgumentException("Unknown operation " & name)
        End Select
        Dim answer As New XElement(Ns + (name & "Response"))
        If TypeOf result Is String Then
            answer.Add(New XElement(Ns + (name & "Result"), result))
        ElseIf result IsNot Nothing Then
            answer.Add(New XElement(Ns + (name & "Result"), From s In CType(result, String()) Select New XElement(Ns + "string", s)))
        End If
        Return answer
    End Function

    Public Function IsKnown(ByVal symbol As String) As Boolean
        Dim parts() As String = Symbols.Split(";"c)
        For i As Integer = 0 To parts.Length - 1 Step 2
            If parts(i) = symbol Then Return True
        Next
        Return False
    End Function

    ''' <summary>Open, high, low, close and volume of a symbol on a day.</summary>
    Public Function Quote(ByVal symbol As String, ByVal day As Date) As Decimal()
        Dim seed As Integer = 0
        For Each c As Char In symbol
            seed += AscW(c)
        Next
        Dim n As Double = (day.Date - New Date(2000, 1, 1)).TotalDays
        Dim close As Double = 20 + seed Mod 30 + 4 * Math.Sin(n / 11 + seed) + 1.5 * Math.Sin(n / 2.7)
        Dim open As Double = close - 0.6 * Math.Sin(n * 1.7 + seed)
        Dim high As Double = Math.Max(open, close) + 0.2 + 0.3 * Math.Abs(Math.Sin(n * 0.9))
        Dim low As Double = Math.Min(open, close) - 0.2 - 0.3 * Math.Abs(Math.Cos(n * 1.3))
        Return New Decimal() {CDec(Math.Round(open, 2)), CDec(Math.Round(high, 2)), CDec(Math.Round(low, 2)), CDec(Math.Round(close, 2)), CDec(10000 + (CLng(n) * 37 + seed) Mod 5000)}
    End Function

    ''' <summary>dd-MM-yyyy;open;high;low;close;volume</summary>
    Public Function QuoteLine(ByVal symbol As String, ByVal day As Date) As String
        Dim q As Decimal() = Quote(symbol, day)
        Return day.ToString("dd-MM-yyyy", Inv) & ";" & String.Join(";", q.Select(Function(v) v.ToString(Inv)))
    End Function

    ''' <summary>One line a day from the first date to the last, oldest first; Nothing for a symbol
    ''' the server does not hold.</summary>
    Public Function QuoteLines(ByVal symbol As String, ByVal first As Date, ByVal last As Date) As String()
        If Not IsKnown(symbol) Then Return Nothing
        Dim lines As New List(Of String)
        Dim day As Date = first.Date
        Do While day <= last.Date
            lines.Add(QuoteLine(symbol, day))
            day = day.AddDays(1)
        Loop
        Return lines.ToArray()
    End Function

    ''' <summary>CSV of the range in the query (a, d: months counted from 0; b, e: days; c, f:
    ''' years), header first, newest day first; Nothing for an unknown symbol.</summary>
    Public Function CsvFile(ByVal query As Specialized.NameValueCollection) As String
        Dim symbol As String = query("s")
        If symbol Is Nothing OrElse Not IsKnown(symbol) Then Return Nothing
        Dim first As New Date(CInt(query("c")), CInt(query("a")) + 1, CInt(query("b")))
        Dim last As New Date(CInt(query("f")), CInt(query("d")) + 1, CInt(query("e")))
        Dim csv As New Text.StringBuilder("Date,Open,High,Low,Close,Volume,Adj Close" & vbLf)
        Dim day As Date = last
        Do While day >= first
            Dim q As Decimal() = Quote(symbol, day)
            csv.Append(day.ToString("yyyy-MM-dd", Inv) & "," & String.Join(",", q.Select(Function(v) v.ToString(Inv))) & "," & q(3).ToString(Inv) & vbLf)
            day = day.AddDays(-1)
        Loop
        Return csv.ToString()
    End Function

End Module
