Imports System.IO
Imports myBLL

''' <summary>Jobs and rules of the myBLL library.</summary>
Public Class LibraryTests
    Implements IDisposable

    ''' <summary>
    ''' xUnit makes a new instance for each test, so each test gets its own folder.
    ''' </summary>
    Private ReadOnly folder As String = Path.Combine(Path.GetTempPath(), "myBLL-" & Guid.NewGuid().ToString("N"))
    Private ReadOnly previousFolder As String = Environment.CurrentDirectory

    Public Sub New()
        Directory.CreateDirectory(folder)
        ' The library reads and writes files such as Config.rps by relative name, so the current
        ' directory keeps each test apart.
        Environment.CurrentDirectory = folder
        ' The key and passphrase must be set before any Encrypt or Decrypt, including those inside
        ' Save and Load.
        RegHelper.init(New Byte() {1, 2, 3, 4, 5, 6, 7, 8}, "test passphrase")
    End Sub

    ''' <summary>
    ''' The old directory is restored before the delete, so the folder being removed is no longer
    ''' the working directory.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        Environment.CurrentDirectory = previousFolder
        Directory.Delete(folder, True)
    End Sub

    <Fact>
    Public Sub AuthenticationConfig_SaveThenLoad_GivesBackEverySetting_PasswordsEncrypted()
        Dim saved As New AuthenticationConfig With {.Server = "db1", .Database = "quotes", .User = "ana", .Password = "s3cret",
            .Option1 = "o1", .Option6 = "o6", .Password2 = "other", .Flag = True, .Option7 = "o7", .Url = "http://a", .LastUrl = "http://b", .Option10 = "o10"}
        saved.Save()
        Dim loaded As New AuthenticationConfig
        loaded.Load()
        Assert.Equal(New Object() {"db1", "quotes", "ana", "s3cret", "o1", "o6", "other", True, "o7", "http://a", "http://b", "o10"},
                     New Object() {loaded.Server, loaded.Database, loaded.User, loaded.Password, loaded.Option1, loaded.Option6, loaded.Password2, loaded.Flag, loaded.Option7, loaded.Url, loaded.LastUrl, loaded.Option10})
        Dim lines As List(Of String) = screenFicheiros.readTextFile("Config.rps")
        ' Stored lines take the form tag;value. The password's value is encrypted on disk, and
        ' decrypting it gives the original back.
        Dim stored As String = lines.First(Function(l) l.StartsWith("lm42l463;")).Split(";"c)(1)
        Assert.NotEqual("s3cret", stored)
        Assert.Equal("s3cret", RegHelper.Decrypt(stored))
        Assert.NotEqual("other", lines.First(Function(l) l.StartsWith("it29i470;")).Split(";"c)(1))
    End Sub

    <Fact>
    Public Sub ConnectionManager_WithNoDatabase_TestConnectionIsFalse_AndOpenConnectionFails()
        ' The saved settings point at a local address where no database answers.
        Call New AuthenticationConfig With {.Server = "127.0.0.1,1", .Database = "none", .User = "sa", .Password = "x"}.Save()
        ' TestConnection reports the failure as False. OpenConnection throws and also shows one
        ' message box, so it runs on the UI thread.
        Assert.False(New ConnectionManager().TestConnection())
        Dim failed As Exception = Nothing
        Ui.Run(Sub() failed = Record.Exception(Function() New ConnectionManager().OpenConnection()))
        Assert.NotNull(failed)
        Assert.Single(Ui.Messages)
    End Sub

    ''' <summary>A table class as a caller writes one over HeaderObj.</summary>
    Private Class Quotes
        Inherits HeaderObj
        ''' <summary>
        ''' These overrides are the whole table description HeaderObj builds its SQL from. The order
        ''' of campos sets the parameter numbering.
        ''' </summary>
        Public Overrides ReadOnly Property tabela As String = "tbl_quotes"
        Public Overrides ReadOnly Property campoDescritor As String = "code"
        Public Overrides ReadOnly Property chavesPrimarias As String = "code,day"
        Public Overrides ReadOnly Property campos As String = "code,day,price"
        Public Overrides ReadOnly Property camposListagem As String = "code,day,price"
        Public Overrides ReadOnly Property valoresChave As String = "AAA,1"
        Public Overrides ReadOnly Property valores As Object() = {"AAA", 1, 2.5}
        Public Overrides Function Carrega() As Boolean
            Return False
        End Function
    End Class

    <Fact>
    Public Sub HeaderObj_BuildsItsParameterLists_AndEndsInItsErrorPathWithNoDatabase()
        Dim table As New Quotes
        ' Parameters are numbered by field position: three fields give @Parameter0 to @Parameter2.
        Assert.Equal("@Parameter0,@Parameter1,@Parameter2", table.getSqlListaInsert())
        Assert.Equal("code=@Parameter0,day=@Parameter1,price=@Parameter2", table.getSqlListaUpdate())
        Call New AuthenticationConfig With {.Server = "127.0.0.1,1", .Database = "none", .User = "sa", .Password = "x"}.Save()
        Dim errors As New List(Of Exception)
        AddHandler table.TrataErro, Sub(ex) errors.Add(ex)
        Dim result As Boolean = True
        ' With no database, GetRegistos returns False, raises TrataErro once and shows one message
        ' box.
        Ui.Run(Sub() result = table.GetRegistos("code='AAA'"))
        Assert.False(result)
        Assert.Single(errors)
        Assert.Single(Ui.Messages)
    End Sub

    <Fact>
    Public Sub ConverteData_PadsDayMonthAndTime_AndKeepsEmptyDatesEmpty()
        ' Single-digit day, month and time parts are padded. The result is the date's
        ' current-culture text, so the test compares against Date.ToString.
        Assert.Equal(New Date(2012, 3, 5, 9, 5, 7).ToString(), BLL_Funcoes.ConverteData("5-3-2012 9:5:7"))
        Assert.Equal(New Date(2012, 3, 5).ToString(), BLL_Funcoes.ConverteData("05-03-2012"))
        Assert.Equal("", BLL_Funcoes.ConverteData(""))
        ' Text too short to be a date gives empty text, while a year-first order throws.
        Assert.Equal("", BLL_Funcoes.ConverteData("2"))
        Assert.Throws(Of FormatException)(Function() BLL_Funcoes.ConverteData("2012-03-05"))
    End Sub

    <Fact>
    Public Sub NumbersAndSqlText()
        Assert.Equal(12.5, BLL_Funcoes.TextoParaNumero("12.5"))
        ' Text that cannot be read as a number becomes 0.
        Assert.Equal(0.0, BLL_Funcoes.TextoParaNumero("abc"))
        ' Single quotes are doubled for SQL literals, and Nothing stays Nothing.
        Assert.Equal("it''s", BLL_Funcoes.PreparaValorSql("it's"))
        Assert.Null(BLL_Funcoes.PreparaValorSql(Nothing))
    End Sub

    <Fact>
    Public Sub Image_ToBytesAndBack_KeepsItsSize_NothingGivesNothing()
        Dim bytes() As Byte = Nothing
        ' The byte array is filled through the ByRef argument. A Nothing image leaves bytes that
        ' turn back into Nothing.
        BLL_Funcoes.ImagemParaBytes(New Bitmap(3, 2), bytes)
        Assert.Equal(New Size(3, 2), BLL_Funcoes.BytesParaImagem(bytes).Size)
        BLL_Funcoes.ImagemParaBytes(Nothing, bytes)
        Assert.Null(BLL_Funcoes.BytesParaImagem(bytes))
    End Sub

    <Fact>
    Public Sub TextFiles_WriteRead_CleanIndentAndComments_Replace()
        screenFicheiros.writeTextFile(New List(Of String) From {"   Dim a", "' comment", " ", "  # region", "b = a"}, "code.txt")
        Assert.Equal(New String() {"   Dim a", "' comment", " ", "  # region", "b = a"}, screenFicheiros.readTextFile("code.txt"))
        BLL_Funcoes.limpaEspacos("code.txt")
        ' Leading spaces are trimmed, and blank lines, lines starting with ' and lines starting
        ' with # after trimming are dropped.
        Assert.Equal(New String() {"Dim a", "b = a"}, screenFicheiros.readTextFile("code.txt"))
        ' Every "a" is replaced. "Dim" has none, so only the names change.
        BLL_Funcoes.SubstituiTextoFicheiro("code.txt", "a", "x")
        Assert.Equal(New String() {"Dim x", "b = x"}, screenFicheiros.readTextFile("code.txt"))
    End Sub

    <Fact>
    Public Sub RegHelper_EncryptDecrypt_RegDataParse_Hex()
        Dim secret As String = RegHelper.Encrypt("SerialNumber|123")
        Assert.NotEqual("SerialNumber|123", secret)
        Assert.Equal("SerialNumber|123", RegHelper.Decrypt(secret))
        ' Input that cannot be decrypted gives empty text rather than an exception.
        Assert.Equal("", RegHelper.Decrypt("not base64!"))
        ' The program signs its user in as the Windows principal (AuthenticationMode.Windows).
        Threading.Thread.CurrentPrincipal = New Security.Principal.WindowsPrincipal(Security.Principal.WindowsIdentity.GetCurrent())
        Dim code As String = RegHelper.ParseRegData(CStr(RegHelper.GetRegData()))
        Assert.Matches("^V[0-9.]+CU[0-9A-F]{5}USR[0-9A-F]{5}ID", code)
        Assert.Equal("abc", RegHelper.HexToText(CStr(RegHelper.TextToHex("abc"))))
    End Sub
End Class
