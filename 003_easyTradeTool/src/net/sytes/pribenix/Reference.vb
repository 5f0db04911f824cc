' Wraps a remote SOAP service in the Service class, which offers seven operations, each as a
' blocking call and as an event-based async call. A blocking call hands its arguments in order to
' Invoke and casts the first reply element to String or String array. An async call lazily caches
' a per-operation callback and passes it to InvokeAsync; that callback copies the base completion
' data into an operation-specific args class, raised through a matching event and delegate. Url
' and UseDefaultCredentials share one flag, so credentials turned on automatically for a local
' endpoint are turned off when the endpoint changes.
Option Strict On
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace easyTradeTool.net.sytes.pribenix
    
    ''' <summary>
    ''' Client proxy: every call goes to the endpoint held in Url, with transport, XML serialization
    ''' and async bookkeeping inherited from SoapHttpClientProtocol; one instance serves all seven
    ''' operations.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.42"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="ServiceSoap", [Namespace]:="http://tradequotes.example/")>  _
    Public Class Service
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Cached completion callback for getURLQuotesAsync, created on first use and reused
        ''' afterwards; the six fields below do the same for their own operations.
        ''' </summary>
        Private getURLQuotesOperationCompleted As System.Threading.SendOrPostCallback
        
        Private getURLCurrentQuotesOperationCompleted As System.Threading.SendOrPostCallback
        
        Private getDataOperationCompleted As System.Threading.SendOrPostCallback
        
        Private getData2OperationCompleted As System.Threading.SendOrPostCallback
        
        Private getData_v122OperationCompleted As System.Threading.SendOrPostCallback
        
        Private getQuotesOperationCompleted As System.Threading.SendOrPostCallback
        
        Private getCurrenteQuotesOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' True when the caller, or the constructor for a non-local endpoint, decided the
        ''' credentials; False only while default credentials were switched on automatically for a
        ''' local endpoint.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        Public Sub New()
            MyBase.New
            ' The endpoint comes from application settings and is assigned through the shadowed
            ' Url setter below, so pointing the client elsewhere means changing that setting or
            ' assigning Url after construction.
            Me.Url = Global.My.MySettings.Default.easyTradeTool_net_sytes_pribenix1_Service
            ' A localhost endpoint on a port of 1024 or above is treated as local and gets the
            ' current user's default credentials.
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                Me.UseDefaultCredentials = true
                ' Must follow the line above: the shadowed UseDefaultCredentials setter has just
                ' set the flag to True, and resetting it marks the choice as automatic so the Url
                ' setter may later undo it.
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' For any other endpoint the flag is True from the start, so later Url changes
                ' never alter the credential setting.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        ''' <summary>
        ''' Shadows the base Url so that moving away from a local endpoint can undo automatically
        ''' enabled credentials; reading simply returns the base value.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                ' All three must hold: old URL local, credentials not chosen explicitly, new URL
                ' not local. For example, going from localhost on port 8080 to a remote host turns
                ' default credentials off, while going from localhost 8080 to localhost 9090 keeps
                ' them on.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' Writes MyBase directly so the explicit flag stays False; going through the
                    ' shadowed property would set it to True.
                    MyBase.UseDefaultCredentials = false
                End If
                MyBase.Url = value
            End Set
        End Property
        
        ''' <summary>
        ''' Shadows the base property only to record that the value was chosen by the caller.
        ''' </summary>
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                MyBase.UseDefaultCredentials = value
                ' Once set, the Url setter leaves credentials alone for the life of this instance,
                ' since only the constructor ever sets the flag to False.
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        ''' <summary>
        ''' Raised when an async getURLQuotes call finishes, whether it succeeded, failed or was
        ''' cancelled; each of the seven events carries its own args type whose Result is typed for
        ''' that operation.
        ''' </summary>
        Public Event getURLQuotesCompleted As getURLQuotesCompletedEventHandler
        
        Public Event getURLCurrentQuotesCompleted As getURLCurrentQuotesCompletedEventHandler
        
        Public Event getDataCompleted As getDataCompletedEventHandler
        
        Public Event getData2Completed As getData2CompletedEventHandler
        
        Public Event getData_v122Completed As getData_v122CompletedEventHandler
        
        Public Event getQuotesCompleted As getQuotesCompletedEventHandler
        
        Public Event getCurrenteQuotesCompleted As getCurrenteQuotesCompletedEventHandler
        
        ''' <summary>
        ''' Document/literal wrapped call: parameter names become the XML element names in the
        ''' request, so renaming Serial or PCUser changes what the server receives.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tradequotes.example/getURLQuotes", RequestNamespace:="http://tradequotes.example/", ResponseNamespace:="http://tradequotes.example/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function getURLQuotes(ByVal Serial As String, ByVal PCUser As String) As String
            ' Invoke looks this method up by the name passed, so the string must match the method
            ' name, and the array must list arguments in declaration order; the call blocks until
            ' the reply arrives and raises SOAP faults and transport errors as exceptions.
            Dim results() As Object = Me.Invoke("getURLQuotes", New Object() {Serial, PCUser})
            ' The reply array holds the return value at index 0.
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub getURLQuotesAsync(ByVal Serial As String, ByVal PCUser As String)
            Me.getURLQuotesAsync(Serial, PCUser, Nothing)
        End Sub
        
        ''' <summary>
        ''' Starts getURLQuotes without blocking; the result arrives later through
        ''' getURLQuotesCompleted, and userState comes back in the event args to tell concurrent
        ''' calls apart and to cancel one through CancelAsync.
        ''' </summary>
        Public Overloads Sub getURLQuotesAsync(ByVal Serial As String, ByVal PCUser As String, ByVal userState As Object)
            ' The callback delegate is built once and kept in the field, so repeated calls reuse
            ' it.
            If (Me.getURLQuotesOperationCompleted Is Nothing) Then
                Me.getURLQuotesOperationCompleted = AddressOf Me.OngetURLQuotesOperationCompleted
            End If
            ' InvokeAsync returns at once; when the reply or an error arrives, the callback is
            ' posted through the synchronization context captured here, so on a UI thread the
            ' event is raised on that thread.
            Me.InvokeAsync("getURLQuotes", New Object() {Serial, PCUser}, Me.getURLQuotesOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Callback for InvokeAsync; arg is the base completion data, passed on unchanged inside
        ''' the operation-specific args.
        ''' </summary>
        Private Sub OngetURLQuotesOperationCompleted(ByVal arg As Object)
            ' getURLQuotesCompletedEvent is the delegate field Visual Basic creates behind the
            ' event; with no handler attached it is Nothing and the result is discarded unread.
            If (Not (Me.getURLQuotesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Errors and cancellation are not thrown here; they travel in the args and surface
                ' when a handler reads Result.
                RaiseEvent getURLQuotesCompleted(Me, New getURLQuotesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same two-argument shape as getURLQuotes, but the second argument is nome rather than
        ''' PCUser, which changes the request element name.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tradequotes.example/getURLCurrentQuotes", RequestNamespace:="http://tradequotes.example/", ResponseNamespace:="http://tradequotes.example/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function getURLCurrentQuotes(ByVal Serial As String, ByVal nome As String) As String
            Dim results() As Object = Me.Invoke("getURLCurrentQuotes", New Object() {Serial, nome})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub getURLCurrentQuotesAsync(ByVal Serial As String, ByVal nome As String)
            Me.getURLCurrentQuotesAsync(Serial, nome, Nothing)
        End Sub
        
        ''' <summary>
        ''' Follows the same lazy-callback pattern as getURLQuotesAsync, with its own field and
        ''' event.
        ''' </summary>
        Public Overloads Sub getURLCurrentQuotesAsync(ByVal Serial As String, ByVal nome As String, ByVal userState As Object)
            If (Me.getURLCurrentQuotesOperationCompleted Is Nothing) Then
                Me.getURLCurrentQuotesOperationCompleted = AddressOf Me.OngetURLCurrentQuotesOperationCompleted
            End If
            Me.InvokeAsync("getURLCurrentQuotes", New Object() {Serial, nome}, Me.getURLCurrentQuotesOperationCompleted, userState)
        End Sub
        
        Private Sub OngetURLCurrentQuotesOperationCompleted(ByVal arg As Object)
            If (Not (Me.getURLCurrentQuotesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent getURLCurrentQuotesCompleted(Me, New getURLCurrentQuotesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' getData, getData2 and getData_v122 send identical arguments and return String arrays;
        ''' only the operation name and SOAP action differ, so the server decides how their results
        ''' differ.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tradequotes.example/getData", RequestNamespace:="http://tradequotes.example/", ResponseNamespace:="http://tradequotes.example/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function getData(ByVal Serial As String, ByVal nome As String) As String()
            Dim results() As Object = Me.Invoke("getData", New Object() {Serial, nome})
            ' The array is returned as received; its length and contents are not checked here.
            Return CType(results(0),String())
        End Function
        
        Public Overloads Sub getDataAsync(ByVal Serial As String, ByVal nome As String)
            Me.getDataAsync(Serial, nome, Nothing)
        End Sub
        
        Public Overloads Sub getDataAsync(ByVal Serial As String, ByVal nome As String, ByVal userState As Object)
            If (Me.getDataOperationCompleted Is Nothing) Then
                Me.getDataOperationCompleted = AddressOf Me.OngetDataOperationCompleted
            End If
            Me.InvokeAsync("getData", New Object() {Serial, nome}, Me.getDataOperationCompleted, userState)
        End Sub
        
        Private Sub OngetDataOperationCompleted(ByVal arg As Object)
            If (Not (Me.getDataCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent getDataCompleted(Me, New getDataCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Each of the three String-array operations has its own callback field, event and args
        ''' class, so callers must name the exact operation they want.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tradequotes.example/getData2", RequestNamespace:="http://tradequotes.example/", ResponseNamespace:="http://tradequotes.example/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function getData2(ByVal Serial As String, ByVal nome As String) As String()
            Dim results() As Object = Me.Invoke("getData2", New Object() {Serial, nome})
            Return CType(results(0),String())
        End Function
        
        Public Overloads Sub getData2Async(ByVal Serial As String, ByVal nome As String)
            Me.getData2Async(Serial, nome, Nothing)
        End Sub
        
        Public Overloads Sub getData2Async(ByVal Serial As String, ByVal nome As String, ByVal userState As Object)
            If (Me.getData2OperationCompleted Is Nothing) Then
                Me.getData2OperationCompleted = AddressOf Me.OngetData2OperationCompleted
            End If
            Me.InvokeAsync("getData2", New Object() {Serial, nome}, Me.getData2OperationCompleted, userState)
        End Sub
        
        Private Sub OngetData2OperationCompleted(ByVal arg As Object)
            If (Not (Me.getData2CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent getData2Completed(Me, New getData2CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The _v122 suffix is part of the operation name sent to the server, so it cannot be
        ''' dropped without changing the call.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tradequotes.example/getData_v122", RequestNamespace:="http://tradequotes.example/", ResponseNamespace:="http://tradequotes.example/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function getData_v122(ByVal Serial As String, ByVal nome As String) As String()
            Dim results() As Object = Me.Invoke("getData_v122", New Object() {Serial, nome})
            Return CType(results(0),String())
        End Function
        
        Public Overloads Sub getData_v122Async(ByVal Serial As String, ByVal nome As String)
            Me.getData_v122Async(Serial, nome, Nothing)
        End Sub
        
        Public Overloads Sub getData_v122Async(ByVal Serial As String, ByVal nome As String, ByVal userState As Object)
            If (Me.getData_v122OperationCompleted Is Nothing) Then
                Me.getData_v122OperationCompleted = AddressOf Me.OngetData_v122OperationCompleted
            End If
            ' Uses getData_v122OperationCompleted, so its completion never mixes with the other
            ' getData variants.
            Me.InvokeAsync("getData_v122", New Object() {Serial, nome}, Me.getData_v122OperationCompleted, userState)
        End Sub
        
        Private Sub OngetData_v122OperationCompleted(ByVal arg As Object)
            If (Not (Me.getData_v122CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent getData_v122Completed(Me, New getData_v122CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The only operation with five arguments; dataIni and dataFinal are sent as plain strings,
        ''' so their date format is whatever the caller supplies, with no parsing or checking here.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tradequotes.example/getQuotes", RequestNamespace:="http://tradequotes.example/", ResponseNamespace:="http://tradequotes.example/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function getQuotes(ByVal Serial As String, ByVal Nome As String, ByVal Codigo As String, ByVal dataIni As String, ByVal dataFinal As String) As String()
            ' Argument order in the array must match the parameter list: Serial, Nome, Codigo,
            ' dataIni, dataFinal.
            Dim results() As Object = Me.Invoke("getQuotes", New Object() {Serial, Nome, Codigo, dataIni, dataFinal})
            Return CType(results(0),String())
        End Function
        
        Public Overloads Sub getQuotesAsync(ByVal Serial As String, ByVal Nome As String, ByVal Codigo As String, ByVal dataIni As String, ByVal dataFinal As String)
            Me.getQuotesAsync(Serial, Nome, Codigo, dataIni, dataFinal, Nothing)
        End Sub
        
        ''' <summary>
        ''' Async form taking the same five strings plus userState; the String array result arrives
        ''' through getQuotesCompleted.
        ''' </summary>
        Public Overloads Sub getQuotesAsync(ByVal Serial As String, ByVal Nome As String, ByVal Codigo As String, ByVal dataIni As String, ByVal dataFinal As String, ByVal userState As Object)
            If (Me.getQuotesOperationCompleted Is Nothing) Then
                Me.getQuotesOperationCompleted = AddressOf Me.OngetQuotesOperationCompleted
            End If
            Me.InvokeAsync("getQuotes", New Object() {Serial, Nome, Codigo, dataIni, dataFinal}, Me.getQuotesOperationCompleted, userState)
        End Sub
        
        Private Sub OngetQuotesOperationCompleted(ByVal arg As Object)
            If (Not (Me.getQuotesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent getQuotesCompleted(Me, New getQuotesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Three-argument call returning one String; unlike getURLCurrentQuotes it also sends
        ''' Codigo.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tradequotes.example/getCurrenteQuotes", RequestNamespace:="http://tradequotes.example/", ResponseNamespace:="http://tradequotes.example/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function getCurrenteQuotes(ByVal Serial As String, ByVal Nome As String, ByVal Codigo As String) As String
            Dim results() As Object = Me.Invoke("getCurrenteQuotes", New Object() {Serial, Nome, Codigo})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub getCurrenteQuotesAsync(ByVal Serial As String, ByVal Nome As String, ByVal Codigo As String)
            Me.getCurrenteQuotesAsync(Serial, Nome, Codigo, Nothing)
        End Sub
        
        Public Overloads Sub getCurrenteQuotesAsync(ByVal Serial As String, ByVal Nome As String, ByVal Codigo As String, ByVal userState As Object)
            If (Me.getCurrenteQuotesOperationCompleted Is Nothing) Then
                Me.getCurrenteQuotesOperationCompleted = AddressOf Me.OngetCurrenteQuotesOperationCompleted
            End If
            ' Passes Serial, Nome and Codigo in order with the cached callback.
            Me.InvokeAsync("getCurrenteQuotes", New Object() {Serial, Nome, Codigo}, Me.getCurrenteQuotesOperationCompleted, userState)
        End Sub
        
        Private Sub OngetCurrenteQuotesOperationCompleted(ByVal arg As Object)
            If (Not (Me.getCurrenteQuotesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent getCurrenteQuotesCompleted(Me, New getCurrenteQuotesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Cancels the pending async call that was started with this same userState object; a
        ''' cancelled call reports Cancelled in its args, and reading Result then throws.
        ''' </summary>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            MyBase.CancelAsync(userState)
        End Sub
        
        ''' <summary>
        ''' Decides whether an endpoint counts as local: True only for host localhost, compared
        ''' without regard to case, on port 1024 or above. For example, localhost on port 8080 gives
        ''' True, localhost on the default HTTP port 80 gives False, and any other host gives False.
        ''' </summary>
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            ' A Nothing URL returns False before the Uri constructor is reached.
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            ' A malformed or relative URL string makes the Uri constructor throw, and that
            ' exception propagates out of the Url setter and the constructor.
            Dim wsUri As System.Uri = New System.Uri(url)
            ' Port is the explicit port, or the scheme default when none is given, so an address
            ' without a port falls under 1024 and is not local.
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            Return false
        End Function
    End Class
    
    ''' <summary>
    ''' Completion data for getURLQuotesAsync: holds the raw reply array and exposes its first
    ''' element as Result; the six args classes that follow differ only in operation and Result
    ''' type.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.42"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class getURLQuotesCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Reply array from the call; element 0 is the return value. It is not read when the call
        ''' failed or was cancelled, because Result throws first.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Friend, so instances are created inside this assembly, here by the Service completion
        ''' callbacks.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As String
            Get
                ' Throws before the array is touched: InvalidOperationException if the call was
                ' cancelled, or a TargetInvocationException wrapping Error if it failed; check
                ' Error and Cancelled first to avoid the throw.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion data for getURLCurrentQuotesAsync, with a String Result.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.42"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class getURLCurrentQuotesCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' getDataCompletedEventArgs, getData2CompletedEventArgs and getData_v122CompletedEventArgs
    ''' share this shape, each with a String array Result.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.42"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class getDataCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As String()
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String())
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.42"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class getData2CompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As String()
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String())
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.42"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class getData_v122CompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As String()
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String())
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion data for getQuotesAsync; Result is the String array reply.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.42"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class getQuotesCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As String()
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String())
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion data for getCurrenteQuotesAsync; Result is a single String.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.42"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class getCurrenteQuotesCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As String
            Get
                ' Same guard as the other args classes: Result throws rather than returning
                ' Nothing when the call failed or was cancelled.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Handler signature for getURLQuotesCompleted; sender is the Service instance that raised the
    ''' event.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.42")>  _
    Public Delegate Sub getURLQuotesCompletedEventHandler(ByVal sender As Object, ByVal e As getURLQuotesCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.42")>  _
    Public Delegate Sub getURLCurrentQuotesCompletedEventHandler(ByVal sender As Object, ByVal e As getURLCurrentQuotesCompletedEventArgs)
    
    ''' <summary>
    ''' Each handler type takes its own args class, so a handler written for one operation cannot be
    ''' attached to another operation's event.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.42")>  _
    Public Delegate Sub getDataCompletedEventHandler(ByVal sender As Object, ByVal e As getDataCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.42")>  _
    Public Delegate Sub getData2CompletedEventHandler(ByVal sender As Object, ByVal e As getData2CompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.42")>  _
    Public Delegate Sub getData_v122CompletedEventHandler(ByVal sender As Object, ByVal e As getData_v122CompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.42")>  _
    Public Delegate Sub getQuotesCompletedEventHandler(ByVal sender As Object, ByVal e As getQuotesCompletedEventArgs)
    
    ''' <summary>
    ''' Handler signature for getCurrenteQuotesCompleted, the last of the seven operation events.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.42")>  _
    Public Delegate Sub getCurrenteQuotesCompletedEventHandler(ByVal sender As Object, ByVal e As getCurrenteQuotesCompletedEventArgs)
    
End Namespace
