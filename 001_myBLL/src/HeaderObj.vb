Imports System.Data.SqlClient
Imports System.Data
''' <summary>
''' Maps one database table to a record object: a subclass names the table, its columns, key columns
''' and current values, and this class builds SELECT, INSERT, UPDATE and DELETE text from them over
''' the ConnectionManager's connection. Rows loaded by GetRegistos live in Tables(0) of _dsRegistos,
''' which the navigation and write methods index into. Assigning registoAct always calls the
''' subclass's Carrega so it can read the new current row. Insert, Update and Delete reload the
''' whole table afterwards and pick a new current row. Query errors are caught, raised through
''' TrataErro and signalled by a False or Nothing result.
''' </summary>
Public MustInherit Class HeaderObj
    Implements IHeaderBase

#Region "VARIAVEIS PRIVADAS"

    ''' <summary>
    ''' Every method here that queries calls openConnection before using its connection and
    ''' closeConnection afterwards, including in its Catch block.
    ''' </summary>
    Protected _basedados As New ConnectionManager
    ''' <summary>
    ''' Conjunto de registos existentes na tabela
    ''' </summary>
    Protected _dsRegistos As New DataSet

    ''' <summary>
    ''' Ponteiro para o registo actual
    ''' </summary>
    Protected _registoAct As DataRow

#End Region

#Region "PROPRIEDADES"

    ''' <summary>
    ''' Objecto que aponta para a base de dados onde se criaram as classes
    ''' </summary>
    Public Property basedados() As ConnectionManager Implements IHeaderBase.basedados
        Get
            Return _basedados
        End Get
        Set(ByVal value As ConnectionManager)
            _basedados = value
        End Set
    End Property

    ''' <summary>
    ''' Conjunto de registos existentes na tabela (Ex: para um write grid)
    ''' </summary>
    Public Property dsRegistos() As DataSet Implements IHeaderBase.dsRegistos
        Get
            Return _dsRegistos
        End Get
        Set(ByVal value As DataSet)
            _dsRegistos = value
        End Set
    End Property

    ''' <summary>
    ''' Ponteiro para o registo actual
    ''' </summary>
    Public Property registoAct() As DataRow Implements IHeaderBase.registoAct
        Get
            Return _registoAct
        End Get
        Set(ByVal value As DataRow)
            _registoAct = value
            ' Runs after the field is assigned so the subclass's Carrega sees the new row; it also
            ' runs when the value is Nothing, and its Boolean result is discarded.
            Me.Carrega()
        End Set
    End Property

#End Region

#Region "DECLARAÇÕES ABSTRACTAS"


    ''' <summary>
    ''' Nome da tabela
    ''' </summary>
    Public MustOverride ReadOnly Property tabela() As String Implements IHeaderBase.tabela

    Public MustOverride ReadOnly Property campoDescritor() As String Implements IHeaderBase.campoDescritor

    ''' <summary>
    ''' Comma-separated key column names, paired by position with the comma-separated key values
    ''' given to Update, Delete and Carrega; GetMaxNumero puts the whole string inside max(), so
    ''' there it is treated as one column expression.
    ''' </summary>
    Public MustOverride ReadOnly Property chavesPrimarias() As String Implements IHeaderBase.chavesPrimarias

    ''' <summary>
    ''' Lista de campos da tabela (separador -> vírgula)
    ''' </summary>
    Public MustOverride ReadOnly Property campos() As String Implements IHeaderBase.campos

    ''' <summary>
    ''' Conjunto de campos a seleccionar na selecção de dados
    ''' </summary>
    Public MustOverride ReadOnly Property camposListagem() As String Implements IHeaderBase.camposListagem

    ''' <summary>
    ''' Comma-separated key values of the current object in chavesPrimarias order; Grava passes it
    ''' to Carrega to test whether the record exists and then to Update.
    ''' </summary>
    Public MustOverride ReadOnly Property valoresChave() As String Implements IHeaderBase.valoresChave

    Public MustOverride ReadOnly Property valores() As Object() Implements IHeaderBase.valores

    ''' <summary>
    ''' Called by the registoAct setter each time the current row changes, so overrides read
    ''' _registoAct, which may be Nothing.
    ''' </summary>
    Public MustOverride Function Carrega() As Boolean

#End Region

#Region "EVENTOS"

    ''' <summary>
    ''' Evento da classe de BD para permitir eventos a nível dos Ex: FORMS. (Alerta mensagem clnt ou mostra msg de erro)
    ''' </summary>
    Public Event TrataErro(ByVal ex As Exception)

#End Region

#Region "METODOS PARA DADOS"

    ''' <summary>
    ''' Replaces the loaded set with the camposListagem columns of tabela, appending where verbatim
    ''' after WHERE when it is not empty; for example where intNumero &gt; 5 gives SELECT ... FROM
    ''' tabela  WHERE intNumero &gt; 5. It does not move the current row; CarregaRegistos and the
    ''' write methods set registoAct after calling it.
    ''' </summary>
    Public Function GetRegistos(ByVal where As String) As Boolean Implements IHeaderBase.GetRegistos
        Try
            Dim cmmSQL As SqlDataAdapter = New SqlDataAdapter
            ' Reset drops the previous tables and schema, not just rows, so Fill recreates
            ' Tables(0) with exactly this query's columns and a failed query leaves no tables at
            ' all.
            Me._dsRegistos.Reset()
            Me._basedados.openConnection()
            ' In Visual Basic a Nothing string also equals the empty string, so a Nothing filter
            ' loads the whole table.
            If (where = "") Then
                cmmSQL = New SqlDataAdapter("SELECT " & camposListagem & " FROM " & Me.tabela, Me._basedados.connection)
            Else
                cmmSQL = New SqlDataAdapter("SELECT " & camposListagem & " FROM " & Me.tabela & "  WHERE " & where, Me._basedados.connection)
            End If


            cmmSQL.Fill(Me._dsRegistos)
            Me._basedados.closeConnection()
            Return True
        Catch ex As Exception
            Me._basedados.closeConnection()
            RaiseEvent TrataErro(ex)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Runs the same unfiltered query as GetRegistos with an empty filter, but into a new DataSet,
    ''' leaving _dsRegistos and the current row untouched; Nothing signals a failure already
    ''' reported through TrataErro.
    ''' </summary>
    Public Function GetRegistosDataSet() As DataSet
        Try
            Dim cmmSQL As SqlDataAdapter = New SqlDataAdapter
            Dim ds As New DataSet

            Me._basedados.openConnection()
            cmmSQL = New SqlDataAdapter("SELECT " & camposListagem & " FROM " & Me.tabela, Me._basedados.connection)
            cmmSQL.Fill(ds)
            Me._basedados.closeConnection()
            Return ds
        Catch ex As Exception
            Me._basedados.closeConnection()
            RaiseEvent TrataErro(ex)

            Return Nothing
        End Try
    End Function

    Public Sub CarregaRegistos(ByVal where As String)
        ' The Boolean is ignored: after a failed load the set has no tables, so MovePrimeiro
        ' returns False and leaves registoAct as it was, while an empty result sets it to Nothing.
        GetRegistos(where)
        MovePrimeiro()
    End Sub

    ''' <summary>
    ''' Three outcomes: rows present makes row 0 current and returns True; a table with no rows
    ''' clears registoAct and returns False; no table at all returns False without touching
    ''' registoAct.
    ''' </summary>
    Public Function MovePrimeiro() As Boolean Implements IHeaderBase.MovePrimeiro
        If Me._dsRegistos.Tables.Count > 0 Then
            If Me._dsRegistos.Tables(0).Rows.Count > 0 Then
                registoAct = Me._dsRegistos.Tables(0).Rows(0)
                Return True
            Else
                registoAct = Nothing
            End If
        End If
        Return False
    End Function

    Public Function Grava() As Boolean Implements IHeaderBase.Grava
        Try
            ' Chooses insert or update by reloading the record with valoresChave; Carrega also
            ' returns Nothing after a query error, so such an error leads to an Insert attempt
            ' rather than an Update.
            If Carrega(valoresChave) Is Nothing Then
                Return Insert()
            Else
                Return Update(valoresChave)
            End If
        Catch ex As Exception
            RaiseEvent TrataErro(ex)
            Return False
        End Try
    End Function

    Public Function Insert() As Boolean
        Try

            Dim cmmSQL As SqlDataAdapter = New SqlDataAdapter

            Me._basedados.openConnection()
            Dim myCmm As New SqlCommand
            myCmm = New SqlCommand("Insert into " & Me.tabela & "(" & Me.campos & ") values(" & getSqlListaInsert() & ")", Me._basedados.connection)
            Dim st As String = campos
            Dim collParameters As Object = valores
            Dim i As Integer
            Dim param As SqlParameter

            ' The count comes from campos, so valores needs at least as many elements; fewer raise
            ' an exception that is caught below and reported.
            For i = 0 To st.Split(",").Length - 1
                param = Nothing
                If collParameters(i) Is Nothing Then
                    param = New SqlParameter("@Parameter" & i.ToString, DBNull.Value)
                ElseIf collParameters(i).GetType.FullName = "System.Drawing.Bitmap" Then
                    Dim myBytes() As Byte = Nothing
                    BLL_Funcoes.ImagemParaBytes(collParameters(i), myBytes)
                    param = New SqlParameter("@Parameter" & i.ToString, SqlDbType.Image)
                    param.Value = myBytes

                Else
                    ' The Type argument only matches the (name, value) constructor; the next line
                    ' replaces that value, so SqlClient infers the SQL type from the actual value.
                    param = New SqlParameter("@Parameter" & i.ToString, collParameters(i).GetType)
                    param.Value = collParameters(i)
                End If
                myCmm.Parameters.Add(param)
            Next
            myCmm.ExecuteNonQuery()

            Me._basedados.closeConnection()
            Me.GetRegistos("")
            ' The new row is the last of the reloaded set; the set loaded before may have been
            ' filtered, so its count is not the new row's position.
            registoAct = _dsRegistos.Tables(0).Rows(_dsRegistos.Tables(0).Rows.Count - 1)
            Return True
        Catch ex As Exception

            Me._basedados.closeConnection()
            RaiseEvent TrataErro(ex)
            Return False
        End Try
    End Function

    Public Function Update(ByVal ValorChaves As String) As Boolean Implements IHeaderBase.Update
        Try
            Dim str As String = String.Empty
            ' Captured before the reload so the same position can be reselected; IndexOf gives -1
            ' when the current row is not in Tables(0), and row 0 is then chosen. A missing
            ' Tables(0) throws here and the method returns False.
            Dim idx As Integer = _dsRegistos.Tables(0).Rows.IndexOf(_registoAct)
            Dim fields() As String = chavesPrimarias.Split(",")
            Dim chaves() As String = ValorChaves.Split(",")

            ' Bounded by the number of values, so a key string with more values than key columns
            ' throws and is reported through TrataErro.
            For i As Integer = 0 To chaves.Length - 1
                str += fields(i) & "=@Chave" & i.ToString
                If Not i = chaves.Length - 1 Then
                    str += " AND "
                End If
            Next

            Me._basedados.openConnection()
            ' The SET list comes from getSqlListaUpdate, whose @Parameter names match the loop
            ' below by index.
            Dim myCmm As New SqlCommand("update " & tabela & " Set " & getSqlListaUpdate() & " WHERE " & str, Me._basedados.connection)
            For i As Integer = 0 To chaves.Length - 1
                myCmm.Parameters.AddWithValue("@Chave" & i.ToString, chaves(i))
            Next
            Dim st As String = campos
            Dim collParameters As Object = valores
            Dim param As SqlParameter

            For i As Integer = 0 To st.Split(",").Length - 1
                param = Nothing
                If collParameters(i) Is Nothing Then
                    param = New SqlParameter("@Parameter" & i.ToString, DBNull.Value)
                ElseIf collParameters(i).GetType.FullName = "System.Drawing.Bitmap" Then
                    Dim myBytes() As Byte = Nothing
                    BLL_Funcoes.ImagemParaBytes(collParameters(i), myBytes)
                    param = New SqlParameter("@Parameter" & i.ToString, SqlDbType.Image)
                    param.Value = myBytes

                Else
                    param = New SqlParameter("@Parameter" & i.ToString, collParameters(i).GetType)
                    param.Value = collParameters(i)
                End If
                myCmm.Parameters.Add(param)
            Next

            myCmm.ExecuteNonQuery()
            Me._basedados.closeConnection()
            Me.GetRegistos("")
            If _dsRegistos.Tables(0).Rows.Count > 0 Then
                If idx >= 0 Then
                    registoAct = _dsRegistos.Tables(0).Rows(idx)
                Else
                    registoAct = _dsRegistos.Tables(0).Rows(0)
                End If

            Else
                registoAct = Nothing
            End If

            Return True
        Catch ex As Exception
            ' No caso de pretender enviar alguma msg ao user.

            Me._basedados.closeConnection()
            RaiseEvent TrataErro(ex)

            Return False
        End Try
    End Function

    ''' <summary>
    ''' Deletes by the same positional key filter as Update, reloads the table unfiltered and moves
    ''' to the row before the deleted one: an old index of 3 selects row 2, an index of 0 or -1
    ''' selects row 0, and an empty table sets registoAct to Nothing.
    ''' </summary>
    Public Function Delete(ByVal ValorChaves As String) As Boolean Implements IHeaderBase.Delete
        Try
            Dim idx As Integer = _dsRegistos.Tables(0).Rows.IndexOf(_registoAct)
            Dim str As String = String.Empty
            Dim fields() As String = chavesPrimarias.Split(",")
            ' This local array of key values hides the campos property within this method.
            Dim campos() As String = ValorChaves.Split(",")

            For i As Integer = 0 To campos.Length - 1
                str += fields(i) & "=@Chave" & i.ToString
                If Not i = campos.Length - 1 Then
                    str += " AND "
                End If
            Next

            Me._basedados.openConnection()
            Dim myCmm As New SqlCommand("delete from " & Me.tabela & " WHERE " & str, Me._basedados.connection)
            For i As Integer = 0 To campos.Length - 1
                myCmm.Parameters.AddWithValue("@Chave" & i.ToString, campos(i))
            Next
            myCmm.ExecuteNonQuery()
            Me._basedados.closeConnection()
            Me.GetRegistos("")
            If _dsRegistos.Tables(0).Rows.Count > 0 Then
                If idx - 1 >= 0 Then
                    registoAct = _dsRegistos.Tables(0).Rows(idx - 1)
                Else
                    registoAct = _dsRegistos.Tables(0).Rows(0)
                End If

            Else
                registoAct = Nothing
            End If

            Return True
        Catch ex As Exception
            'No caso de pretender enviar alguma msg ao user.
            Me._basedados.closeConnection()
            RaiseEvent TrataErro(ex)

            Return False
        End Try
    End Function

#End Region

#Region "FUNÇÕES"

    Public Function getSqlListaInsert() As String Implements IHeaderBase.getSqlListaInsert
        Dim result = String.Empty

        Dim values = Me.campos.Split(",")
        For i As Integer = 0 To values.Length - 1
            result += "@Parameter" & i.ToString
            If Not i = values.Length - 1 Then
                result += ","
            End If
        Next
        Return result
    End Function

    Public Function getSqlListaUpdate() As String Implements IHeaderBase.getSqlListaUpdate
        Dim result = String.Empty

        Dim fields = Me.campos.Split(",")
        For i As Integer = 0 To fields.Length - 1
            result += fields(i) & "=@Parameter" & i.ToString
            If Not i = fields.Length - 1 Then
                result += ","
            End If
        Next
        Return result
    End Function

    ''' <summary>
    ''' Looks up one record by key values in a separate DataSet, selecting campos rather than
    ''' camposListagem, and returns its first row; _dsRegistos and the current row are not changed.
    ''' Nothing means no match or a reported error.
    ''' </summary>
    Public Function Carrega(ByVal ValorChaves As String) As DataRow

        Try
            Dim cmmSQL As SqlDataAdapter = New SqlDataAdapter
            Dim dsReg As New DataSet
            Dim str As String = String.Empty

            Dim fields() As String = Me.chavesPrimarias.Split(",")
            ' Local key values hiding the campos property; the filter is built the same way as in
            ' Update.
            Dim campos() As String = ValorChaves.Split(",")

            For i As Integer = 0 To campos.Length - 1
                str &= fields(i) & "=@Chave" & i.ToString
                If Not i = campos.Length - 1 Then
                    str &= " AND "
                End If
            Next

            Me._basedados.openConnection()
            cmmSQL = New SqlDataAdapter("SELECT " & Me.campos & " FROM " & Me.tabela & " WHERE " & str, Me._basedados.connection)
            For i As Integer = 0 To campos.Length - 1
                cmmSQL.SelectCommand.Parameters.AddWithValue("@Chave" & i.ToString, campos(i))
            Next
            cmmSQL.Fill(dsReg)
            Me._basedados.closeConnection()
            If dsReg.Tables(0).Rows.Count > 0 Then
                Return dsReg.Tables(0).Rows(0)
            Else
                Return Nothing
            End If

        Catch ex As Exception
            ' No caso de pretender enviar alguma msg ao user.
            Me._basedados.closeConnection()
            RaiseEvent TrataErro(ex)
            Return Nothing
        End Try

    End Function

    ''' <summary>
    ''' Single-column equality lookup returning the first matching row or Nothing; findNumero passes
    ''' an Integer here, which is converted to text for the parameter.
    ''' </summary>
    Public Function Carrega(ByVal field As String, ByVal value As String) As DataRow
        Try
            Dim cmmSQL As SqlDataAdapter = New SqlDataAdapter
            Dim dsReg As New DataSet
            Dim str As String = String.Empty
            str = field & "=@value"

            Me._basedados.openConnection()
            cmmSQL = New SqlDataAdapter("SELECT " & Me.campos & " FROM " & Me.tabela & " WHERE " & str, Me._basedados.connection)
            ' A Nothing value is sent as an empty string rather than NULL.
            cmmSQL.SelectCommand.Parameters.AddWithValue("@value", If(value, String.Empty))
            cmmSQL.Fill(dsReg)
            Me._basedados.closeConnection()
            If dsReg.Tables(0).Rows.Count > 0 Then
                Return dsReg.Tables(0).Rows(0)
            Else
                Return Nothing
            End If

        Catch ex As Exception
            ' No caso de pretender enviar alguma msg ao user.
            Me._basedados.closeConnection()
            RaiseEvent TrataErro(ex)
            Return Nothing
        End Try
    End Function

    Public Function Procura(ByVal fields As String, ByVal values As String) As DataSet
        Try
            Dim cmmSQL As SqlDataAdapter = New SqlDataAdapter
            Dim ds As New DataSet
            Dim str As String = String.Empty
            Dim arrField() As String = fields.Split(",")
            Dim arrValue() As String = values.Split(",")

            For i As Integer = 0 To arrField.Length - 1
                str += arrField(i) & " like @Valor" & i.ToString
                If i < arrField.Length - 1 Then
                    str += " AND "
                End If
            Next

            Me._basedados.openConnection()
            cmmSQL = New SqlDataAdapter("SELECT " & Me.campos & " FROM " & Me.tabela & " WHERE " & str, Me._basedados.connection)
            For i As Integer = 0 To arrField.Length - 1
                cmmSQL.SelectCommand.Parameters.AddWithValue("@Valor" & i.ToString, "%" & arrValue(i) & "%")
            Next
            cmmSQL.Fill(ds)
            Me._basedados.closeConnection()
            If ds.Tables(0).Rows.Count > 0 Then
                Return ds
            Else
                Return Nothing
            End If

        Catch ex As Exception
            ' No caso de pretender enviar alguma msg ao user.
            Me._basedados.closeConnection()
            RaiseEvent TrataErro(ex)
            Return Nothing
        End Try
    End Function

#End Region

#Region "METODOS PARA PESQUISA"

    Public Sub [Next]()
        ' IndexOf returns -1 when the current row is not in Tables(0), so Next then moves to row
        ' 0; at the last row it does nothing.
        Dim pos As Integer = Me._dsRegistos.Tables(0).Rows.IndexOf(_registoAct)
        If pos + 1 < _dsRegistos.Tables(0).Rows.Count Then
            registoAct = _dsRegistos.Tables(0).Rows(pos + 1)
        End If
    End Sub

    Public Sub Previous()
        ' Does nothing at the first row or when the current row is not in the set.
        Dim pos As Integer = Me._dsRegistos.Tables(0).Rows.IndexOf(_registoAct)
        If pos - 1 >= 0 Then
            registoAct = _dsRegistos.Tables(0).Rows(pos - 1)
        End If
    End Sub

    ''' <summary>
    ''' Unlike MovePrimeiro it leaves registoAct unchanged on an empty table; like the other
    ''' navigation methods it expects Tables(0) to exist and catches no exception otherwise.
    ''' </summary>
    Public Sub First()
        If _dsRegistos.Tables(0).Rows.Count > 0 Then
            registoAct = _dsRegistos.Tables(0).Rows(0)
        End If
    End Sub

    Public Sub Last()
        If _dsRegistos.Tables(0).Rows.Count > 0 Then
            registoAct = _dsRegistos.Tables(0).Rows(_dsRegistos.Tables(0).Rows.Count - 1)
        End If
    End Sub

    ''' <summary>
    ''' Returns True when a row with intNumero equal to Numero exists. It reloads that row using its
    ''' first column as the key value, and when that column is positive it also looks in the loaded
    ''' set for a row whose first column equals Numero, making it current, or returns False if none
    ''' has it.
    ''' </summary>
    Public Function findNumero(ByVal Numero As Integer) As Boolean
        Dim reg As DataRow = Carrega("intNumero", Numero)
        If Not reg Is Nothing Then

            reg = Carrega(reg(0))
            Dim pos As Integer = 0

            If reg(0) > 0 Then
                ' The loaded set may be filtered, unsorted or have no current record, so it is
                ' searched from its first row; a number it lacks is not found.
                While pos < _dsRegistos.Tables(0).Rows.Count AndAlso Not _dsRegistos.Tables(0).Rows(pos)(0) = Numero
                    pos = pos + 1
                End While
                If pos = _dsRegistos.Tables(0).Rows.Count Then Return False
                registoAct = Me._dsRegistos.Tables(0).Rows(pos)
            End If

            Return True
        End If

        Return False
    End Function


    ''' <summary>
    ''' Next free number is the max of chavesPrimarias plus one, so a maximum of 41 returns 42; an
    ''' empty table gives NULL, which IsNumeric rejects, so 1 is returned.
    ''' </summary>
    Public Function GetMaxNumero() As Integer Implements IHeaderBase.GetMaxNumero
        Try
            Dim cmmSQL As SqlDataAdapter = New SqlDataAdapter
            Dim dSet As New DataSet

            Me._basedados.openConnection()
            cmmSQL = New SqlDataAdapter("SELECT max(" & Me.chavesPrimarias & ") FROM " & Me.tabela, Me._basedados.connection)


            cmmSQL.Fill(dSet)
            Me._basedados.closeConnection()
            If IsNumeric(dSet.Tables(0).Rows(0).Item(0)) Then
                Return dSet.Tables(0).Rows(0).Item(0) + 1
            Else
                Return 1
            End If

        Catch ex As Exception
            Me._basedados.closeConnection()
            RaiseEvent TrataErro(ex)
            Return Nothing
        End Try
    End Function

#End Region

End Class
