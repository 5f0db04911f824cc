Imports System.Math
Imports System.Data.SqlClient
''' <summary>
''' This class manages the access to SQLConnection. It gets the connection properties from a config file and handles the connection
''' through class methods.
''' </summary>
''' <remarks></remarks>
Public Class ConnectionManager

    Private mConnection As New SqlConnection

#Region "properties"
    Public Property Connection() As System.Data.SqlClient.SqlConnection

        Get
            Return mConnection
        End Get

        Set(ByVal value As SqlConnection)
            mConnection = value
        End Set

    End Property

    Private connectionString As String


    Private mCommand As New SqlCommand
#End Region

#Region "new authentication"

    'create from a config file with text lines in a form like this:
    'attribute;value
    Private myAuthentication As New AuthenticationConfig

    Public Property Authentication() As AuthenticationConfig
        Get
            Return myAuthentication
        End Get
        Set(ByVal value As AuthenticationConfig)
            myAuthentication = value
        End Set
    End Property

    Public Function OpenConnection() As SqlCommand

        'First load the configuration from the config file
        Authentication.Load()

        ' Settings are reloaded from Config.rps on every open, so file changes apply without a
        ' restart.
        connectionString = "data source=" & Authentication.Server & "; database=" & Authentication.Database _
        & "; user=" & Authentication.User & "; cr8c504=" & Authentication.Password

        'Try open connection
        Try

            Connection.ConnectionString = connectionString
            ' A failure is shown in a message box and thrown on, so no command is returned for a
            ' connection that did not open.
            Connection.Open()

        Catch ex As Exception

            MsgBox(ex.Message)
            Throw

        End Try

        mCommand.Connection = Connection
        Return mCommand

    End Function

    Public Function TestConnection() As Boolean

        Try

            Authentication.Load()

            connectionString = "data source=" & Authentication.Server & "; database=" & Authentication.Database _
            & "; user=" & Authentication.User & "; cr8c504=" & Authentication.Password

            'Try open connection
            Connection.ConnectionString = connectionString
            Connection.Open()
            ' Closed right after a successful open. Any failure, including reading the config or a
            ' connection that is already open, returns False.
            Connection.Close()

            Return True

        Catch ex As Exception

            Return False

        End Try

    End Function

#End Region


    ''' <summary>
    ''' Close on a connection that is already closed does nothing.
    ''' </summary>
    Public Sub closeConnection()

        'Close the open database connection.
        Connection.Close()

    End Sub


End Class
