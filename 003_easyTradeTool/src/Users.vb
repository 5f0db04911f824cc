Imports System.IO

Namespace easyTradeTool
''' <summary>
''' Keeps the user's settings and licence data as strings. It loads them from the encrypted config
''' file in initialize and writes them back through SaveConfig; CheckLicence and BlockLicence read
''' and change the licence dates held by mApplication.kv39k9.
''' </summary>
Public Class Users
    Private mSerialNumber As String
    Private mInstallDate As String
    Private mLastUseDate As String
    Private mLicenceType As String
    Private mLimitDate As String
    Private mLanguage As String
    Private mWeightRSI As String
    Private mWeightMACD As String


    Private mWeightVolumeAD As String
    Private mWeightFastSTO As String
    Private mWeightLastRSI As String
    Private mWeightLastMACD As String
    Private mWeightLastVolumeAD As String
    Private mWeightLastPrice As String
    Private mWeightLastFastSTO As String
    Private mLowerYellowLimit As String
    Private mUpperYellowLimit As String
    Private mDownloadDate As String
    Private mUrlDownloadQuotes As String
    Private mSampleCodes As String
    Private mUserName As String
    Private mCompany As String
    Private mAddress As String
    Private mPostalCode As String
    Private mCity As String
    Private mCountry As String
    Private mPhone As String

    Private mEmail As String
    Private mReadFromCSV As String
    Private mReadFromTXT As String
    Private mVolumeADPeriod As String
    Private mRsiPeriod As String
    Private mFastMaPeriod As String
    Private mSlowMaPeriod As String
    Private mMacdPeriod As String
    Private mStochKPeriod As String
    Private mStochDPeriod As String
    Private mCurrentLevel As String


    ''' <summary>
    ''' Set by initialize. SaveConfig, CheckLicence and BlockLicence all go through its kv39k9
    ''' member, so they fail with a NullReferenceException if initialize has not run.
    ''' </summary>
    Private mApplication As de12d1
    Private mCodeList As New List(Of String)
    Private mConfigLines As New List(Of String)
    ''' <summary>
    ''' Relative file names, so they resolve against the process's current directory when the files
    ''' are opened.
    ''' </summary>
    Private mCodeListFile As String = "myListCod.txt"

    ''' <summary>
    ''' ReadConfigFile opens this through the ConfigFile property and SaveConfig writes to it
    ''' directly. A different name must be set before initialize, because initialize reads the file
    ''' at once.
    ''' </summary>
    Private mConfigFile As String = "myConfig.rps"


    Public Sub initialize(ByVal apl As de12d1)
        mApplication = apl
        ' Reading happens here, so the config values are in place as soon as initialize returns.
        GetUserParameters()

    End Sub

    Public Property CodeListFile() As String
        Get
            Return mCodeListFile
        End Get
        Set(ByVal value As String)
            mCodeListFile = value
        End Set
    End Property

    Public Property ConfigFile() As String
        Get
            Return mConfigFile
        End Get
        Set(ByVal value As String)
            mConfigFile = value
        End Set
    End Property

    ''' <summary>
    ''' Exposes the list object itself, so a caller that changes the returned list changes this
    ''' class's list.
    ''' </summary>
    Public Property CodeList() As List(Of String)
        Get
            Return mCodeList
        End Get
        Set(ByVal value As List(Of String))
            mCodeList = value
        End Set
    End Property

    Public Property ConfigLines() As List(Of String)
        Get
            Return mConfigLines
        End Get
        Set(ByVal value As List(Of String))
            mConfigLines = value
        End Set
    End Property

    Public Property SerialNumber() As String
        Get
            Return mSerialNumber
        End Get
        Set(ByVal value As String)
            mSerialNumber = value
        End Set
    End Property

    Public Property InstallDate() As String
        Get
            Return mInstallDate
        End Get
        Set(ByVal value As String)
            mInstallDate = value
        End Set
    End Property

    Public Property LimitDate() As String
        Get
            Return mLimitDate

        End Get
        Set(ByVal value As String)
            ' CDate parses the incoming text with the current culture and Format rewrites it as
            ' day-month-year with dashes; text that is not a date raises InvalidCastException.
            mLimitDate = Format(CDate(value), "dd-MM-yyyy").ToString
        End Set
    End Property

    Public Property Language() As String
        Get
            Return mLanguage
        End Get
        Set(ByVal value As String)
            mLanguage = value
        End Set
    End Property

    Public Property LastUseDate() As String
        Get
            Return mLastUseDate
        End Get
        Set(ByVal value As String)
            mLastUseDate = value
        End Set
    End Property

    Public Property WeightRSI() As String
        Get
            Return mWeightRSI
        End Get
        Set(ByVal value As String)
            mWeightRSI = value
        End Set
    End Property

    Public Property WeightMACD() As String
        Get
            Return mWeightMACD
        End Get
        Set(ByVal value As String)
            mWeightMACD = value
        End Set
    End Property
    Public Property WeightVolumeAD() As String
        Get
            Return mWeightVolumeAD
        End Get
        Set(ByVal value As String)
            mWeightVolumeAD = value
        End Set
    End Property
    Public Property WeightFastSTO() As String
        Get
            Return mWeightFastSTO
        End Get
        Set(ByVal value As String)
            mWeightFastSTO = value
        End Set
    End Property
    Public Property WeightLastRSI() As String
        Get
            Return mWeightLastRSI
        End Get
        Set(ByVal value As String)
            mWeightLastRSI = value
        End Set
    End Property
    Public Property WeightLastMACD() As String
        Get
            Return mWeightLastMACD
        End Get
        Set(ByVal value As String)
            mWeightLastMACD = value
        End Set
    End Property
    Public Property WeightLastVolumeAD() As String
        Get
            Return mWeightLastVolumeAD
        End Get
        Set(ByVal value As String)
            mWeightLastVolumeAD = value
        End Set
    End Property

    Public Property WeightLastFastSTO() As String
        Get
            Return mWeightLastFastSTO
        End Get
        Set(ByVal value As String)
            mWeightLastFastSTO = value
        End Set
    End Property

    Public Property WeightLastPrice() As String
        Get
            Return mWeightLastPrice
        End Get
        Set(ByVal value As String)
            mWeightLastPrice = value
        End Set
    End Property

    Public Property LowerYellowLimit() As String
        Get
            Return mLowerYellowLimit
        End Get
        Set(ByVal value As String)
            mLowerYellowLimit = value
        End Set
    End Property

    Public Property UpperYellowLimit() As String
        Get
            Return mUpperYellowLimit
        End Get
        Set(ByVal value As String)
            mUpperYellowLimit = value
        End Set
    End Property

    Public Property DownloadDate() As String
        Get
            Return mDownloadDate
        End Get
        Set(ByVal value As String)
            mDownloadDate = value
        End Set
    End Property

    Public Property UrlDownloadQuotes() As String
        Get
            Return mUrlDownloadQuotes
        End Get
        Set(ByVal value As String)
            mUrlDownloadQuotes = value
        End Set
    End Property

    Public Property SampleCodes() As String
        Get
            Return mSampleCodes
        End Get
        Set(ByVal value As String)
            mSampleCodes = value
        End Set
    End Property

    ''' <summary>
    ''' Like the contact and read-mode properties below, the setter stores CStr of the value, so a
    ''' DBNull raises InvalidCastException.
    ''' </summary>
    Public Property UserName() As Object
        Get
            Return mUserName
        End Get
        Set(ByVal value As Object)
            mUserName = CStr(value)
        End Set
    End Property


    Public Property Company() As Object
        Get
            Return mCompany
        End Get
        Set(ByVal value As Object)
            mCompany = CStr(value)
        End Set
    End Property


    Public Property Address() As Object
        Get
            Return mAddress
        End Get
        Set(ByVal value As Object)
            mAddress = CStr(value)
        End Set
    End Property


    Public Property PostalCode() As Object
        Get
            Return mPostalCode
        End Get
        Set(ByVal value As Object)
            mPostalCode = CStr(value)
        End Set
    End Property

    Public Property City() As Object
        Get
            Return mCity
        End Get
        Set(ByVal value As Object)
            mCity = CStr(value)
        End Set
    End Property

    Public Property Country() As Object
        Get
            Return mCountry
        End Get
        Set(ByVal value As Object)
            mCountry = CStr(value)
        End Set
    End Property

    Public Property Phone() As Object
        Get
            Return mPhone
        End Get
        Set(ByVal value As Object)
            mPhone = CStr(value)
        End Set
    End Property
    Public Property Email() As Object
        Get
            Return mEmail
        End Get
        Set(ByVal value As Object)
            mEmail = CStr(value)
        End Set
    End Property

    Public Property ReadFromCSV() As Object
        Get
            Return mReadFromCSV
        End Get
        Set(ByVal value As Object)
            mReadFromCSV = CStr(value)
        End Set
    End Property

    Public Property ReadFromTXT() As Object
        Get
            Return mReadFromTXT
        End Get
        Set(ByVal value As Object)
            mReadFromTXT = CStr(value)
        End Set
    End Property
    Public Property VolumeADPeriod() As String
        Get
            Return mVolumeADPeriod
        End Get
        Set(ByVal value As String)
            mVolumeADPeriod = value
        End Set
    End Property
    Public Property RsiPeriod() As String
        Get
            Return mRsiPeriod
        End Get
        Set(ByVal value As String)
            mRsiPeriod = value
        End Set
    End Property
    Public Property FastMaPeriod() As String
        Get
            Return mFastMaPeriod
        End Get
        Set(ByVal value As String)
            mFastMaPeriod = value
        End Set
    End Property
    Public Property SlowMaPeriod() As String
        Get
            Return mSlowMaPeriod
        End Get
        Set(ByVal value As String)
            mSlowMaPeriod = value
        End Set
    End Property
    Public Property MacdPeriod() As String
        Get
            Return mMacdPeriod
        End Get
        Set(ByVal value As String)
            mMacdPeriod = value
        End Set
    End Property
    Public Property StochKPeriod() As String
        Get
            Return mStochKPeriod
        End Get
        Set(ByVal value As String)
            mStochKPeriod = value
        End Set
    End Property
    Public Property StochDPeriod() As String
        Get
            Return mStochDPeriod
        End Get
        Set(ByVal value As String)
            mStochDPeriod = value
        End Set
    End Property
    Public Property CurrentLevel() As String
        Get
            Return mCurrentLevel
        End Get
        Set(ByVal value As String)
            mCurrentLevel = value
        End Set
    End Property
    ''' <summary>
    ''' Parses each stored line as key|value and copies the value into the matching property.
    ''' Unknown keys are ignored, and the keys are the same ones GetConfigText writes, so a save
    ''' followed by a load restores these values.
    ''' </summary>
    Public Sub GetUserParameters()
        ReadConfigFile()
        If ConfigFile <> "" Then

            For i As Integer = 0 To ConfigLines.Count - 1
                ' A line without a '|' yields one part, so parts(1) is out of range and an
                ' IndexOutOfRangeException is thrown. Any text after a second '|' is dropped.
                Dim parts As String() = ConfigLines.Item(i).Split(CChar("|"))
                Select Case parts(0)
                    Case "SerialNumber"
                        SerialNumber = parts(1)
                    Case "DataInstalacao"
                        InstallDate = parts(1)
                    Case "DataUltimaUtilizacao"
                        LastUseDate = parts(1)
                    Case "LicenceType"
                    Case "DataLimite"
                        ' Goes through the LimitDate setter, so the converted text must parse as a
                        ' date and is stored as dd-MM-yyyy.
                        LimitDate = myBLL.BLL_Funcoes.ConverteData(parts(1))
                    Case "Idioma"
                        Language = parts(1)
                    Case "SampleCodes"
                        SampleCodes = parts(1)
                    Case "PesoRSI"
                        WeightRSI = parts(1)
                    Case "PesoMACD"
                        WeightMACD = parts(1)
                    Case "PesoVolumeAD"
                        WeightVolumeAD = parts(1)
                    Case "PesoFastSTO"
                        WeightFastSTO = parts(1)
                    Case "PesoLastRSI"
                        WeightLastRSI = parts(1)
                    Case "PesoLastMACD"
                        WeightLastMACD = parts(1)
                    Case "PesoLastVolumeAD"
                        WeightLastVolumeAD = parts(1)
                    Case "PesoLastFastSTO"
                        WeightLastFastSTO = parts(1)
                    Case "PesoLastPrice"
                        WeightLastPrice = parts(1)
                    Case "LimiteInfAmarelo"
                        LowerYellowLimit = parts(1)
                    Case "LimiteSupAmarelo"
                        UpperYellowLimit = parts(1)
                    Case "DataDownload"
                        DownloadDate = parts(1)
                    Case "URLDownloadQuotes"
                        UrlDownloadQuotes = parts(1)
                    Case "ReadFromCSV"
                        ReadFromCSV = parts(1)
                    Case "ReadFromTXT"
                        ReadFromTXT = parts(1)
                End Select


            Next

            ' VB's = treats Nothing as equal to "", so both a missing and an empty language take
            ' the value from myBLL.RegHelper.GetSystemLanguage.
            If Language = "" Then
                Language = myBLL.RegHelper.GetSystemLanguage
            End If

        End If

    End Sub

    ''' <summary>
    ''' Reads the config file line by line, decrypts each line with myBLL.RegHelper.Decrypt and
    ''' keeps the non-empty results. ConfigLines is replaced only when the file exists; otherwise
    ''' its previous contents stay.
    ''' </summary>
    Public Sub ReadConfigFile()
        Dim line As String
        Dim lines As New List(Of String)
        If File.Exists(ConfigFile) Then
            Dim myStreamReader = New StreamReader(ConfigFile)
            Do While myStreamReader.EndOfStream = False
                line = myBLL.RegHelper.Decrypt(myStreamReader.ReadLine)
                If line <> "" Then lines.Add(line)
            Loop
            ' The new list replaces the old one rather than being appended to it, so reading twice
            ' does not duplicate lines.
            ConfigLines = lines
            myStreamReader.Close()
        End If
    End Sub

    ''' <summary>
    ''' Writes the text from kv39k9.GetConfigText to the config file, one encrypted line per text
    ''' line, and overwrites any earlier file.
    ''' </summary>
    Public Sub SaveConfig()
        'This sub writes to the myConfig.rps file
        Dim configText As New TextBox
        Dim h As Integer
        configText.Text = mApplication.kv39k9.GetConfigText
        Dim myStreamWriter = New StreamWriter(mConfigFile)
        myStreamWriter.Flush()
        ' The text ends with a newline, so the Lines array ends with an empty entry that is
        ' encrypted and written too. ReadConfigFile drops any line that decrypts to an empty
        ' string.
        While h < configText.Lines.Length
            myStreamWriter.WriteLine(myBLL.RegHelper.Encrypt(configText.Lines(h)))
            h += 1
        End While
        myStreamWriter.Close()
    End Sub
    ''' <summary>
    ''' Builds one key|value line per setting, using the keys that GetUserParameters matches; the
    ''' TextBox only collects the text. Order does not matter to the reader, which looks up each key
    ''' by name.
    ''' </summary>
    Public Function GetConfigText() As String
        Dim textBox As New TextBox
        textBox.AppendText("SerialNumber|" & SerialNumber & vbNewLine)
        textBox.AppendText("DataInstalacao|" & InstallDate & vbNewLine)
        textBox.AppendText("DataUltimaUtilizacao|" & LastUseDate & vbNewLine)
        textBox.AppendText("DataLimite|" & LimitDate & vbNewLine)
        textBox.AppendText("Idioma|" & Language & vbNewLine)
        textBox.AppendText("PesoRSI|" & WeightRSI & vbNewLine)
        textBox.AppendText("PesoMACD|" & WeightMACD & vbNewLine)
        textBox.AppendText("PesoVolumeAD|" & WeightVolumeAD & vbNewLine)
        textBox.AppendText("PesoFastSTO|" & WeightFastSTO & vbNewLine)
        textBox.AppendText("PesoLastRSI|" & WeightLastRSI & vbNewLine)
        textBox.AppendText("PesoLastMACD|" & WeightLastMACD & vbNewLine)
        textBox.AppendText("PesoLastVolumeAD|" & WeightLastVolumeAD & vbNewLine)
        textBox.AppendText("PesoLastFastSTO|" & WeightLastFastSTO & vbNewLine)
        textBox.AppendText("PesoLastPrice|" & WeightLastPrice & vbNewLine)
        textBox.AppendText("LimiteInfAmarelo|" & LowerYellowLimit & vbNewLine)
        textBox.AppendText("LimiteSupAmarelo|" & UpperYellowLimit & vbNewLine)
        textBox.AppendText("DataDownload|" & DownloadDate & vbNewLine)
        textBox.AppendText("URLDownloadQuotes|" & UrlDownloadQuotes & vbNewLine)
        textBox.AppendText("SampleCodes|" & SampleCodes & vbNewLine)

        textBox.AppendText("ReadFromCSV|" & ReadFromCSV & vbNewLine)
        textBox.AppendText("ReadFromTXT|" & ReadFromTXT & vbNewLine)

        Return textBox.Text

    End Function
    ''' <summary>
    ''' Returns False and blocks the licence when all three dates parse and the limit has passed or
    ''' lies before the install or last-use date, or when the serial number's prefix differs from
    ''' the registry value. Otherwise it returns True.
    ''' </summary>
    Public Function CheckLicence() As Boolean
        Dim dInstall, dLimit, dLastUse As Date
        Dim sLastUse, sLimit, sInstall As String
        If IsDBNull(mApplication.kv39k9.InstallDate) Then
            sInstall = ""
        Else
            ' IIf evaluates both branches, so ConverteData runs even when the value is empty. An
            ' install date of "2", the value BlockLicence writes, becomes empty like a missing
            ' one.
            sInstall = IIf(mApplication.kv39k9.InstallDate = "" Or mApplication.kv39k9.InstallDate = "2", "", myBLL.BLL_Funcoes.ConverteData(mApplication.kv39k9.InstallDate))
        End If
        If IsDBNull(mApplication.kv39k9.LastUseDate) Then
            sLastUse = ""
        Else
            sLastUse = IIf(mApplication.kv39k9.LastUseDate = "", "", myBLL.BLL_Funcoes.ConverteData(mApplication.kv39k9.LastUseDate))
        End If


        If IsDBNull(mApplication.kv39k9.LimitDate) Then
            sLimit = ""
        Else
            sLimit = IIf(mApplication.kv39k9.LimitDate = "", "", myBLL.BLL_Funcoes.ConverteData(mApplication.kv39k9.LimitDate))
        End If
        ' If any of the three strings is empty or not a date, no check below runs and the method
        ' returns True.
        If IsDate(sInstall) And IsDate(sLastUse) And IsDate(sLimit) Then
            dInstall = CDate(sInstall)
            dLastUse = CDate(sLastUse)
            dLimit = CDate(sLimit)
            ' Example: with the limit on day 10 and the last use on day 12, the licence is blocked
            ' even if today is day 9.
            If Today > dLimit Or dLastUse > dLimit Or dInstall > dLimit Then
                BlockLicence()
                Return False
            Else
                ' Only the part of the serial number before the first 'T' is compared with the
                ' result of myBLL.RegHelper.ParseRegData for the registry data; a serial without a
                ' 'T' is compared whole.
                If mApplication.kv39k9.SerialNumber.Split(CChar("T"))(0) <> myBLL.RegHelper.ParseRegData(CStr(myBLL.RegHelper.GetRegData)) Then
                    BlockLicence()
                    Return False
                End If
            End If
        End If
        Return True

    End Function
    ''' <summary>
    ''' Marks the licence as blocked by setting kv39k9's install date to "2" and saving the config.
    ''' If that date is "0", nothing changes.
    ''' </summary>
    Public Sub BlockLicence()
        If mApplication.kv39k9.InstallDate <> CStr(0) Then
            mApplication.kv39k9.InstallDate = CStr(2)
            SaveConfig()
        End If
    End Sub


End Class
End Namespace
