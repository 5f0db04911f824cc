' Helpers that look up a value by title in a semicolon-separated code list, write and read whole
' text files line by line in code page 1252, and round text to two decimals.
Imports System.IO
Namespace easyTradeTool
Public Module Helpers

    Public Function GetSymbol(strTitulo As String) As String

        ' Linear scan where the first entry whose text before the first ";" equals the title wins;
        ' "ABC;XYZ" with title "ABC" returns "XYZ".
        For i As Integer = 0 To My.Forms.v8.yw92y19.kv39k9.CodeList.Count - 1

            Dim strLinha As String = My.Forms.v8.yw92y19.kv39k9.CodeList(i)

            If strLinha.Split(";")(0) = strTitulo Then
                Return My.Forms.v8.yw92y19.kv39k9.CodeList(i).Split(";")(1)
            End If

        Next

        ' No match gives Nothing, so callers must check for it.
        Return Nothing

    End Function

    Public Function SaveTextFile(strPathFicheiro As String, lstLinhasFicheiro As List(Of String)) As Boolean

        If File.Exists(strPathFicheiro) Then File.Delete(strPathFicheiro)

        ' Same 1252 encoding that LoadTextFile reads with.
        Dim sw As StreamWriter = New StreamWriter(strPathFicheiro, False, System.Text.Encoding.GetEncoding(1252))
        For Each linha As String In lstLinhasFicheiro
            sw.WriteLine(linha)
        Next
        sw.Close()

        ' Write errors surface as exceptions, so True is the only value returned.
        Return True

    End Function

    Public Function LoadTextFile(strPathFicheiro As String, ByRef blnLeu As Boolean) As List(Of String)

        ' The flag turns True only after the whole file is read and closed; an exception leaves it
        ' False.
        blnLeu = False

        Dim lstLines As New List(Of String)

        Dim strLinhaLida As String
        Dim lido As New StreamReader(strPathFicheiro, System.Text.Encoding.GetEncoding(1252))

        strLinhaLida = String.Empty

        Do

            ' ReadLine returns Nothing at end of file, so an empty file yields an empty list.
            strLinhaLida = lido.ReadLine()

            If Not strLinhaLida Is Nothing Then
                lstLines.Add(strLinhaLida)
            End If

        Loop Until strLinhaLida Is Nothing
        lido.Close()

        blnLeu = True

        Return lstLines

    End Function

    Public Function ToRoundedDecimal(strValor As String) As Decimal

        ' Read with "." or "," as the decimal point whatever the culture, then rounded with the
        ' default banker's rounding, so 2.345 gives 2.34.
        Return Math.Round(Utils.ToDecimalValue(strValor), 2)

    End Function
End Module
End Namespace
