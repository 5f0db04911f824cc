Imports System.IO
Imports easyTradeTool

''' <summary>
''' Lays out a folder as the program finds it beside itself (myConfig.rps, the chart reports and the
''' Dados folder) and builds the program's components behind the licence, as the start does once
''' the check has passed.
''' </summary>
Public Module Setup
    Public ReadOnly Property Output As String = AppDomain.CurrentDomain.BaseDirectory

    ''' <summary>A registered user's settings: weights and yellow limits as the service sends them.</summary>
    Public ReadOnly Property Registered As String() = {"SerialNumber|TEST", "DataInstalacao|01-12-2026", "DataUltimaUtilizacao|01-12-2026",
        "DataLimite|31-12-2099", "PesoRSI|15", "PesoMACD|15", "PesoVolumeAD|10", "PesoFastSTO|10", "PesoLastRSI|10", "PesoLastMACD|10",
        "PesoLastVolumeAD|10", "PesoLastFastSTO|10", "PesoLastPrice|10", "LimiteInfAmarelo|40", "LimiteSupAmarelo|60",
        "DataDownload|01-06-2026", "URLDownloadQuotes|http://127.0.0.1:8765/quotes?s=", "ReadFromCSV|False", "ReadFromTXT|True"}

    Public ReadOnly Property MainWindow As v8
        Get
            Return Global.My.MyProject.Forms.v8
        End Get
    End Property

    ''' <summary>A new working folder laid out as the program ships (report files, empty code list,
    ''' empty Dados folder), made the current directory.</summary>
    Public Function NewFolder() As String
        Dim folder As String = Path.Combine(Path.GetTempPath(), "ett-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(Path.Combine(folder, "Dados"))
        For Each name As String In {"Chart1.xml", "Chart2.xml", "myListCod.txt"}
            File.Copy(Path.Combine(Output, name), Path.Combine(folder, name))
        Next
        Environment.CurrentDirectory = folder
        Return folder
    End Function

    ''' <summary>Writes myConfig.rps encrypted with the main window's key, as Users.SaveConfig does.</summary>
    Public Sub WriteConfig(ByVal lines As IEnumerable(Of String))
        myBLL.RegHelper.init(MainWindow.lbtVector, MainWindow.jy35j392)
        File.WriteAllLines("myConfig.rps", lines.Select(Function(l) myBLL.RegHelper.Encrypt(l)))
    End Sub

    ''' <summary>Settings as a fresh Users reads them back from myConfig.rps.</summary>
    Public Function ReadConfig() As Users
        Dim users As New Users
        users.initialize(New de12d1)
        Return users
    End Function

    ''' <summary>A new folder with the given settings, and the main window's components built on it.</summary>
    Public Function Start(Optional ByVal config As IEnumerable(Of String) = Nothing) As de12d1
        Dim folder As String = NewFolder()
        WriteConfig(If(config, Registered))
        Dim app As de12d1 = MainWindow.yw92y19
        app.AppPath = folder & "\"
        app.w84w12()
        Return app
    End Function

    ''' <summary>
    ''' A quote file of the given days ending yesterday, newest line first as downloads write it:
    ''' date;open;high;low;close;volume with "." decimals. Closes follow a wave with a slow rise.
    ''' </summary>
    Public Function WriteQuotes(ByVal name As String, ByVal days As Integer) As List(Of Decimal)
        Dim closes As New List(Of Decimal)
        Dim lines As New List(Of String)
        For i As Integer = 0 To days - 1
            Dim close As Decimal = Math.Round(CDec(20 + 3 * Math.Sin(i / 5.0) + i * 0.05), 2)
            closes.Add(close)
            lines.Insert(0, String.Format(Globalization.CultureInfo.InvariantCulture, "{0:dd-MM-yyyy};{1};{2};{3};{1};{4}",
                Today.AddDays(i - days), close, close + 0.5D, close - 0.5D, 1000 + i * 10))
        Next
        File.WriteAllLines(Path.Combine("Dados", name & ".txt"), lines)
        Return closes
    End Function

    ''' <summary>Closes every open window of the program, so the next test gets new ones.</summary>
    Public Sub CloseWindows()
        For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
            If f IsNot MainWindow Then f.Close()
        Next
    End Sub
End Module
