Imports System.Drawing
Imports System.Math
Imports System.IO
Imports System.Text
Public Module BLL_Funcoes


#Region " Métodos extensos "


#Region " Conjunto de métodos para tratamento de imagens "

    ''' <summary>
    ''' Função para recolher uma imagem a partir de uma stream, para ser usada como uma imagem normal no .net
    ''' </summary>
    ''' <param name="aBytes">Array de bytes (imagem em stream)</param>
    ''' <returns>A imagem para ser usada no .net</returns>
    ''' <remarks>
    ''' data: 23/11/2011
    ''' hora: 11:00
    ''' </remarks>
    Public Function BytesParaImagem(ByRef aBytes() As Byte) As Image
        Dim oImage As Image = Nothing
        ' Nothing or an empty array returns Nothing instead of throwing, so callers must check the
        ' result.
        If Not aBytes Is Nothing AndAlso aBytes.Length > 0 Then
            'recupera a imagem serializada
            Dim ms As New MemoryStream(aBytes, 0, aBytes.Length, True)
            ' The stream stays open because an Image loaded from a stream needs that stream for as
            ' long as the image is used.
            oImage = Image.FromStream(ms)
        End If
        BytesParaImagem = oImage
    End Function

    ''' <summary>
    ''' Função para transformar uma imagem em stream para ser guardada na base de dados
    ''' </summary>
    ''' <param name="oObj">Imagem do .net</param>
    ''' <param name="aBytes">Array de bytes que vai receber a imagem em stream</param>
    ''' <remarks>
    ''' data: 23/11/2011
    ''' hora: 11:00
    ''' </remarks>
    Public Sub ImagemParaBytes(ByVal oObj As Image, ByRef aBytes() As Byte)
        'Caso a imagem seja diferente de nula:
        If IsNothing(oObj) = False Then
            'Criar um objecto TempStream do tipo MemoryStream
            Dim tempstream As New System.IO.MemoryStream
            'guarda a imagem no MemoryStream usando o formato de bitmap
            oObj.Save(tempstream, Drawing.Imaging.ImageFormat.Bmp)
            ' Every image is stored as BMP whatever its source format, so the stored size is the
            ' uncompressed size.
            aBytes = tempstream.ToArray()
            'Agora no aBytes existe a imagem serializada
        Else
            ' A Nothing image gives an empty array, which BytesParaImagem turns back into Nothing.
            ReDim aBytes(-1)
        End If
    End Sub

    ''' <summary>
    ''' Método que retorna uma imagem completamente limpa, pode não se usar, mas apenas para inicializar uma PictureBox
    ''' </summary>
    ''' <returns>imagem limpa</returns>
    ''' <remarks>
    ''' data: 07/02/2013
    ''' hora: 11:00
    ''' </remarks>
    Public Function ImagemLimpa() As Image

        ' One pixel cleared to the system button colour, used only to give a PictureBox a starting
        ' image.
        Dim bmp As New Bitmap(1, 1)
        Dim g As Graphics = Graphics.FromImage(bmp)
        g.Clear(SystemColors.ButtonFace)
        g.Dispose()

        Return bmp

    End Function


#End Region

#Region "métodos para tratamento de ficheiros"

    ''' <summary>
    ''' Método que troca uma string por outra em todo o ficheiro
    ''' </summary>
    ''' <remarks>
    ''' data: 13-08-2011
    ''' hora: 11:00
    ''' </remarks>
    Public Function SubstituiTextoFicheiro(ByVal filePath As String, ByVal val1 As String, ByVal val2 As String) As Boolean
        ' The whole file is read into memory, and the same Encoding.Default is used to write, so
        ' characters are kept as read.
        Dim texto As String = File.ReadAllText(filePath, Encoding.Default)
        File.WriteAllText(filePath, texto.Replace(val1, val2), Encoding.Default)
        Return True
    End Function

    ''' <summary>
    ''' Método que retira espaços de inicio de linha de um ficheiro de texto (só ficheiros de texto)
    ''' </summary>
    ''' <remarks>
    ''' data: 13-08-2011
    ''' hora: 11:00
    ''' </remarks>
    Public Sub limpaEspacos(ByVal filePath As String)
        Dim linha As String
        Dim linhas As New List(Of String)
        Dim resultado As New List(Of String)
        Dim espacos As Integer = 0
        linhas = screenFicheiros.readTextFile(filePath)
        For i As Integer = 0 To linhas.Count - 1
            linha = linhas(i)
            ' Only a line of exactly one space is skipped; a line of several spaces becomes empty
            ' and is kept.
            If linha <> " " Then
                espacos = contaEspacoEmBranco(linha)
                ' Lines that start with ' or # after the indent are dropped from the output file.
                If Not linha.Substring(espacos, linha.Length - espacos).StartsWith("'") And Not linha.Substring(espacos, linha.Length - espacos).StartsWith("#") Then
                    resultado.Add(linha.Substring(espacos, linha.Length - espacos))
                End If
            End If
        Next
        screenFicheiros.writeTextFile(resultado, filePath)
    End Sub

    ''' <summary>
    ''' Método que conta os espaços em branco no início de uma linha
    ''' </summary>
    Public Function contaEspacoEmBranco(ByVal linha As String) As Integer
        Dim contador As Integer = 0
        ' Only spaces are counted; a line starting with a tab gives zero.
        If linha.StartsWith(" ") Then
            For i As Integer = 0 To linha.Length - 1
                If CStr(linha.Chars(i)) = " " Then
                    contador += 1
                Else
                    Exit For
                End If
            Next
        End If
        Return contador
    End Function

#End Region

#Region "Métodos para tratamento de datas"

    ''' <summary>
    ''' Método que recolhe um texto e devolve uma data de acordo com a data do sql server
    ''' </summary>
    ''' <remarks>
    ''' data: 20-11-2011
    ''' hora: 10:00
    ''' Data: 13/06/2012
    ''' Hora: 16:22
    ''' Alteração: Inclusa funcionalidade para que não altere as datas a vazio
    ''' </remarks>
    Public Function ConverteData(ByVal strData As String) As String
        Dim provider As IFormatProvider
        Dim data As DateTime
        Dim partes() As String
        Dim partesHora() As String
        Dim partesData() As String

        ' These values mean no date and return an empty string, so empty dates stay empty.
        If strData = "" Or IsDBNull(strData) Or strData = "0:00:00" Or strData = "2" Then
            Return ""
        Else
            ' A ten character value is taken as a date without time, e.g. "05-03-2012" becomes
            ' "05-03-2012 00:00:00".
            If strData.Length = 10 Then
                strData &= " 00:00:00"
            Else
                ' Any other length must hold a space between date and time, with dashes in the
                ' date and colons in the time.
                partes = strData.Split(" "c)
                ' Single digit day and month are padded, e.g. "5-3-2012" becomes "05-03-2012"; the
                ' year must already have four digits.
                If partes(0).Length < 10 Then
                    partesData = partes(0).Split("-"c)
                    If partesData(0).Length = 1 Then partesData(0) = "0" & partesData(0)
                    If partesData(1).Length = 1 Then partesData(1) = "0" & partesData(1)
                    partes(0) = partesData(0) & "-" & partesData(1) & "-" & partesData(2)
                End If
                ' Time parts are padded the same way, e.g. "9:5:7" becomes "09:05:07".
                If partes(1).Length < 8 Then
                    partesHora = partes(1).Split(":"c)
                    If partesHora(0).Length = 1 Then partesHora(0) = "0" & partesHora(0)
                    If partesHora(1).Length = 1 Then partesHora(1) = "0" & partesHora(1)
                    If partesHora(2).Length = 1 Then partesHora(2) = "0" & partesHora(2)
                    partes(1) = partesHora(0) & ":" & partesHora(1) & ":" & partesHora(2)
                End If
                strData = partes(0) & " " & partes(1)
            End If
            provider = New Globalization.CultureInfo("pt-PT", False)
            ' ParseExact throws on any other layout, so the text must end up as day-month-year
            ' with dashes.
            data = DateTime.ParseExact(strData, "dd-MM-yyyy HH:mm:ss", provider)
            ' The result is formatted with the current thread culture, not with pt-PT.
            Return data.ToString()
        End If
    End Function

#End Region
#Region "Métodos para tratamento de números"

    ''' <summary>
    ''' Método que recolhe um texto e devolve um número
    ''' </summary>
    ''' <remarks>
    ''' data: 13-08-2011
    ''' hora: 11:00
    ''' </remarks>
    Public Function TextoParaNumero(ByVal num As String) As Double
        Dim ci As Globalization.CultureInfo
        Dim nfi As Globalization.NumberFormatInfo = Nothing
        ' Only the decimal separator is forced to a dot, so "12.5" gives 12.5 under any culture;
        ' the group separator stays the installed culture's.
        ci = Globalization.CultureInfo.InstalledUICulture
        nfi = CType(ci.NumberFormat.Clone(), Globalization.NumberFormatInfo)
        nfi.NumberDecimalSeparator = "."
        Dim valor As Double
        Try
            valor = Double.Parse(num, nfi)
        Catch ex As Exception
            ' Text that fails to parse, including Nothing, returns 0, so 0 cannot be told apart
            ' from a failed parse.
            valor = 0
        End Try
        Return valor
    End Function

#End Region

#Region "Métodos para atribuição de valores"

    ' One generator serves every call: new ones made close together share a clock seed.
    Private ReadOnly aleatorio As New Random()

    ''' <summary>
    ''' Método para atribuição de valores aleatórios
    ''' </summary>
    ''' <remarks>
    ''' data: 13-08-2011
    ''' hora: 11:00
    ''' </remarks>
    Public Function ValorAleatorio(ByVal min As Integer, ByVal max As Integer) As Integer
        Dim rnd As Random = aleatorio
        ' max is exclusive, so ValorAleatorio(1, 6) returns 1 to 5.
        Return rnd.Next(min, max)
    End Function

    ''' <summary>
    ''' Método que devolve um texto aleatório de um certo tamanho com letras entre A e Z
    ''' </summary>
    ''' <remarks>
    ''' data: 13-08-2011
    ''' hora: 11:00
    ''' </remarks>
    Public Function TextoAleatorio(ByVal size As Integer, ByVal lowerCase As Boolean) As String
        Dim builder As New StringBuilder()
        Dim ch As Char
        Dim rnd As Random = aleatorio
        ' A size of zero or less gives an empty string.
        For i As Integer = 0 To size - 1
            ' 65 is the code of "A"; 26 times a value below 1, plus 65, floors to 65 through 90,
            ' so only A to Z.
            ch = Convert.ToChar(Convert.ToInt32(Math.Floor(26 * rnd.NextDouble() + 65)))
            builder.Append(ch)
        Next
        If lowerCase Then
            Return builder.ToString().ToLower()
        Else
            Return builder.ToString()
        End If
    End Function

#End Region

#Region "Métodos para tratamento ou analise de texto"

#Region " Método para preparação do texto para a base de dados "

    ''' <summary>
    ''' Método que prepara o valor para ser inserido na base de dados, retirando apóstrofos
    ''' </summary>
    ''' <param name="strValor">Valor a preparar</param>
    ''' <returns>Valor preparado</returns>
    ''' <remarks>
    ''' data: 07/02/2013
    ''' hora: 11:00
    ''' </remarks>
    Public Function PreparaValorSql(ByVal strValor As String) As String

        Dim stritem_sql As String = String.Empty

        ' Len(Nothing) is 0, so Nothing comes back as Nothing and empty text as empty text.
        If Len(strValor) = 0 Then
            stritem_sql = strValor
        Else
            ' Each apostrophe is doubled, the SQL Server form for one inside a quoted literal,
            ' e.g. it's becomes it''s.
            stritem_sql = Replace(strValor, "'", "''")
        End If

        Return stritem_sql

    End Function

#End Region

#End Region

#End Region

End Module
