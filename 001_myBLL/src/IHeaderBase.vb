Imports System.Data.SqlClient
Imports System.Data

Public Interface IHeaderBase

#Region "PROPRIEDADES"

    ''' <summary>
    ''' Objecto que aponta para a base de dados onde se criaram as classes
    ''' </summary>
    Property basedados() As ConnectionManager

    ''' <summary>
    ''' Conjunto de registos existentes na tabela (Ex: para um write grid)
    ''' </summary>
    Property dsRegistos() As DataSet

    ''' <summary>
    ''' Ponteiro para o registo actual
    ''' </summary>
    Property registoAct() As DataRow

#End Region

#Region "DECLARAÇÕES ABSTRACTAS"

    ReadOnly Property tabela() As String
    ReadOnly Property campoDescritor() As String
    ReadOnly Property chavesPrimarias() As String
    ReadOnly Property campos() As String
    ReadOnly Property camposListagem() As String
    ReadOnly Property valoresChave() As String
    ReadOnly Property valores() As Object()

#End Region

#Region "METODOS PARA DADOS"

    Function GetRegistos(ByVal where As String) As Boolean
    Function MovePrimeiro() As Boolean
    Function Grava() As Boolean
    Function Update(ByVal ValorChaves As String) As Boolean
    Function Delete(ByVal ValorChaves As String) As Boolean
    Function getSqlListaInsert() As String
    Function getSqlListaUpdate() As String
    Function GetMaxNumero() As Integer

#End Region

End Interface
