' Holds the connection settings and a set of further options, reading them from and writing them
' to the file Config.rps as lines of the form key;value. Load walks every line returned by
' screenFicheiros.readTextFile and routes each value to the property whose key it carries. Save
' rebuilds one line per property in a fixed order and hands the list to
' screenFicheiros.writeTextFile. The two password values pass through RegHelper.Decrypt on reading
' and RegHelper.Encrypt on writing, so the file holds only their encoded form. The key strings in
' Load and Save must match exactly for a saved value to be read back.
Imports System.Data.SqlClient
''' <summary>
''' Configuração de acesso, lida e gravada no ficheiro Config.rps
''' </summary>
''' <remarks></remarks>
Public Class AuthenticationConfig

    ''' <summary>
    ''' Backing store for the properties. Every value except mFlag is kept as a string, and each
    ''' stays Nothing until Load finds its key or a setter is called.
    ''' </summary>
    Private mServer As String
    Private mDatabase As String
    Private mUser As String
    Private mPassword As String
    Private mOption1 As String
    Private mOption2 As String
    Private mOption3 As String
    Private mOption4 As String
    Private mOption5 As String
    Private mOption6 As String
    Private mPassword2 As String
    Private mFlag As Boolean
    Private mOption7 As String
    Private mUrl As String
    Private mLastUrl As String
    Private mOption8 As String
    Private mOption9 As String
    Private mOption10 As String
    ''' <summary>
    ''' The properties are typed Object over String fields. A setter converts whatever it receives
    ''' to a string when it is assigned, and a getter returns that string as an Object.
    ''' </summary>
    Public Property Server() As Object
        Get
            Return Me.mServer

        End Get
        Set(ByVal value As Object)
            mServer = value
        End Set
    End Property
    Public Property Database() As Object
        Get
            Return Me.mDatabase

        End Get
        Set(ByVal value As Object)
            mDatabase = value
        End Set
    End Property
    Public Property User() As Object
        Get
            Return Me.mUser

        End Get
        Set(ByVal value As Object)
            mUser = value
        End Set
    End Property
    Public Property Password() As Object
        Get
            Return Me.mPassword

        End Get
        Set(ByVal value As Object)
            mPassword = value
        End Set
    End Property
    Public Property Option1() As Object
        Get
            Return Me.mOption1

        End Get
        Set(ByVal value As Object)
            mOption1 = value
        End Set
    End Property
    Public Property Option2() As Object
        Get
            Return Me.mOption2

        End Get
        Set(ByVal value As Object)
            mOption2 = value
        End Set
    End Property
    Public Property Option3() As Object
        Get
            Return Me.mOption3

        End Get
        Set(ByVal value As Object)
            mOption3 = value
        End Set
    End Property
    Public Property Option4() As Object
        Get
            Return Me.mOption4

        End Get
        Set(ByVal value As Object)
            mOption4 = value
        End Set
    End Property
    Public Property Option5() As Object
        Get
            Return Me.mOption5

        End Get
        Set(ByVal value As Object)
            mOption5 = value
        End Set
    End Property
    Public Property Option6() As Object
        Get
            Return Me.mOption6

        End Get
        Set(ByVal value As Object)
            mOption6 = value
        End Set
    End Property
    Public Property Password2() As Object
        Get
            Return Me.mPassword2

        End Get
        Set(ByVal value As Object)
            mPassword2 = value
        End Set
    End Property
    ''' <summary>
    ''' Only Flag is strongly typed, which is why Load converts its text with CBool.
    ''' </summary>
    Public Property Flag() As Boolean
        Get
            Return Me.mFlag

        End Get
        Set(ByVal value As Boolean)
            mFlag = value
        End Set
    End Property
    Public Property Option7() As Object
        Get
            Return Me.mOption7

        End Get
        Set(ByVal value As Object)
            mOption7 = value
        End Set
    End Property
    Public Property Url() As Object
        Get
            Return Me.mUrl

        End Get
        Set(ByVal value As Object)
            mUrl = value
        End Set
    End Property
    Public Property LastUrl() As Object
        Get
            Return Me.mLastUrl

        End Get
        Set(ByVal value As Object)
            mLastUrl = value
        End Set
    End Property
    Public Property Option8() As Object
        Get
            Return Me.mOption8

        End Get
        Set(ByVal value As Object)
            mOption8 = value
        End Set
    End Property
    Public Property Option9() As Object
        Get
            Return Me.mOption9

        End Get
        Set(ByVal value As Object)
            mOption9 = value
        End Set
    End Property
    Public Property Option10() As Object
        Get
            Return Me.mOption10

        End Get
        Set(ByVal value As Object)
            mOption10 = value
        End Set
    End Property


    ''' <summary>
    ''' Fills the matching properties from the file. Properties whose key is absent keep their
    ''' current value, since nothing is reset first. When a key appears twice, the later line wins.
    ''' </summary>
    Public Sub Load()
        Dim content = screenFicheiros.readTextFile("Config.rps")
        For i As Integer = 0 To content.Count - 1
            ' For a line like key;value, element 0 is the key and element 1 is the value. Any text
            ' after a second semicolon is not read.
            Dim local_lines() As String = content(i).Split(";"c)
            ' Lines whose key matches no case, including blank lines, are passed over without
            ' error.
            Select Case local_lines(0)
                Case "nx51n460"
                    Server = local_lines(1)
                Case "xl85x461"
                    Database = local_lines(1)
                Case "fb20f462"
                    User = local_lines(1)
                Case "lm42l463"
                    ' The password is stored encoded, so it is decrypted before it reaches the
                    ' property.
                    Password = RegHelper.Decrypt(local_lines(1))
                Case "hk25h464"
                    Option1 = local_lines(1)
                Case "ue74u465"
                    Option2 = local_lines(1)
                Case "bi3b466"
                    Option3 = local_lines(1)
                Case "uz74u467"
                    Option4 = local_lines(1)
                Case "m97468"
                    Option5 = local_lines(1)
                Case "xf88x469"
                    Option6 = local_lines(1)
                Case "it29i470"
                    Password2 = RegHelper.Decrypt(local_lines(1))
                Case "xm87x471"
                    ' Save writes the Boolean as True or False text, which CBool turns back into
                    ' the same value; for example, xm87x471;True gives Flag = True.
                    Flag = CBool(local_lines(1))
                Case "cd8c472"
                    Option7 = local_lines(1)
                Case "hc28h473"
                    Url = local_lines(1)
                ' This key begins with the text of the Url key, but each case compares the whole
                ' string, so the two never clash.
                Case "LastURLhc28h473"
                    LastUrl = local_lines(1)
                Case "cg9c475"
                    Option8 = local_lines(1)
                Case "sr70s476"
                    Option9 = local_lines(1)
                Case "gr21g477"
                    Option10 = local_lines(1)
            End Select
        Next
    End Sub

    ''' <summary>
    ''' Writes every property back in a fixed order, one key;value line each. An unset property
    ''' yields a line with the key and an empty value, because concatenating Nothing adds no text.
    ''' </summary>
    Public Sub Save()
        Dim content As New List(Of String)
        content.Add("nx51n460;" & Server)
        content.Add("xl85x461;" & Database)
        content.Add("fb20f462;" & User)
        ' CStr turns the Object property into a string before encryption, and the encoded result
        ' is what Load later passes to Decrypt.
        content.Add("lm42l463;" & RegHelper.Encrypt(CStr(Password)))
        content.Add("hk25h464;" & Option1)
        content.Add("ue74u465;" & Option2)
        content.Add("bi3b466;" & Option3)
        content.Add("uz74u467;" & Option4)
        content.Add("m97468;" & Option5)
        content.Add("xf88x469;" & Option6)
        content.Add("it29i470;" & RegHelper.Encrypt(CStr(Password2)))
        content.Add("xm87x471;" & Flag)
        content.Add("cd8c472;" & Option7)
        content.Add("hc28h473;" & Url)
        content.Add("LastURLhc28h473;" & LastUrl)
        content.Add("cg9c475;" & Option8)
        content.Add("sr70s476;" & Option9)
        content.Add("gr21g477;" & Option10)
        ' The file name matches the one Load reads, so the lines written here are what the next
        ' Load sees.
        screenFicheiros.writeTextFile(content, "Config.rps")
    End Sub

End Class
