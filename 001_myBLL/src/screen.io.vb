''' <summary>
''' Reads and writes text files as lists of lines. The Shared pair uses the StreamReader and
''' StreamWriter default encoding, with readTextFile skipping empty lines and returning an empty
''' list when the file does not exist. The instance pair uses code page 1252 and keeps empty lines;
''' none of the methods catches I/O exceptions.
''' </summary>
Public Class screenFicheiros

#Region "METODOS PARA LER/GRAVAR FICHEIROS"

    Public Shared Function readTextFile(ByVal FileName As String) As List(Of String)
        Dim line As String
        Dim txtFile As New List(Of String)

        If IO.File.Exists(FileName) = True Then
            Dim sr As New IO.StreamReader(FileName)
            Do While (Not sr.EndOfStream)
                line = sr.ReadLine()
                ' Only zero-length lines are skipped; lines holding just spaces are kept.
                If line <> "" Then
                    txtFile.Add(line)
                End If
            Loop
            sr.Close()
        End If
        Return txtFile
    End Function

    Public Shared Sub writeTextFile(ByVal txtFile As List(Of String), ByVal FileName As String)
        Dim sr As New IO.StreamWriter(FileName)
        If IO.File.Exists(FileName) = False Then
            IO.File.Create(FileName)
        End If

        For i = 0 To txtFile.Count - 1
            sr.WriteLine(txtFile(i))
        Next

        sr.Close()

    End Sub


    ''' <summary>
    ''' Returns True once every line is written; an I/O exception propagates instead of producing
    ''' False.
    ''' </summary>
    Function gravaFicheiro(ByVal pathFicheiro As String, ByVal vrConteudo As List(Of String)) As Boolean
        ' PARAMETRO DE SAIDA FUNCAO
        gravaFicheiro = False
        ' VERIFICA FICHEIRO
        If IO.File.Exists(pathFicheiro) Then
            IO.File.Delete(pathFicheiro)
        End If

        ' ESCREVE FICHEIRO 
        Dim linha As String = ""
        ' Append mode adds nothing to earlier content because any existing file was deleted just
        ' above.
        Dim objEscritaFich = New IO.StreamWriter(pathFicheiro, True, System.Text.Encoding.GetEncoding(1252))
        For Each linha In vrConteudo
            objEscritaFich.WriteLine(linha)
        Next
        objEscritaFich.Close()
        ' SE CHEGOU AQUI É PORQUE GRAVOU BEM O FICHEIRO
        gravaFicheiro = True

    End Function

    ''' <summary>
    ''' blnLeu is cleared first and set only after the whole file is read, so a caller that catches
    ''' an exception, such as one for a missing file, sees False.
    ''' </summary>
    Function leFicheiro(ByVal pathFicheiro As String, ByRef blnLeu As Boolean) As List(Of String)
        blnLeu = False
        Dim result = New List(Of String)

        Dim linha As String
        Dim objFich As New System.IO.StreamReader(pathFicheiro, System.Text.Encoding.GetEncoding(1252))
        linha = String.Empty
        Do
            linha = String.Empty
            linha = objFich.ReadLine
            If linha IsNot Nothing Then
                result.Add(linha)
            End If

        Loop While linha IsNot Nothing
        objFich.Close()

        ' SE LEU
        blnLeu = True
        Return result
    End Function

#End Region

End Class
