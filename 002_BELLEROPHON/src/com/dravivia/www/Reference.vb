' Acts as a client proxy for a SOAP web service operation, CheckKey, which sends a key string, an
' address string and an integer and returns the service's string reply. Calls can run
' synchronously through Invoke or asynchronously through InvokeAsync. For async calls, a shared
' callback delegate wraps the base class's completion arguments in a CheckKeyCompletedEventArgs
' and raises CheckKeyCompleted with it. The endpoint comes from application settings at
' construction, and a flag records whether UseDefaultCredentials was set by a caller or switched
' on automatically for a local address, so the Url setter knows whether it may reset it.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace com.dravivia.www
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.3053"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="Service1Soap", [Namespace]:="http://www.telterel.com")>  _
    Public Class Service1
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Callback for async completions, created on the first async call and Nothing until then.
        ''' </summary>
        Private CheckKeyOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' False only when the constructor switched default credentials on by itself for a local
        ''' address. Any assignment through UseDefaultCredentials makes it true.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        Public Sub New()
            MyBase.New
            ' The settings value must be empty or an absolute URI, since the local-address test
            ' parses it and throws on anything else.
            Me.Url = Global.BELLEROPHON.My.Settings.BELLEROPHON_com_dravivia_www_Service1
            ' For example, a host named localhost on port 8080 counts as local and gets default
            ' credentials. The same host on port 80 does not.
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                ' This goes through the shadowing property, which marks the value as explicit, so
                ' the flag must be reset to false after it to record the value as automatic.
                Me.UseDefaultCredentials = true
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' Remote addresses leave the credentials at their base value but mark them
                ' explicit, so later Url changes never clear them.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                ' Default credentials are cleared only when they were switched on automatically
                ' for a local address and the new address is not local; a value the caller set is
                ' kept.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    MyBase.UseDefaultCredentials = false
                End If
                MyBase.Url = value
            End Set
        End Property
        
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                MyBase.UseDefaultCredentials = value
                ' Any caller assignment, true or false, protects the value from being cleared when
                ' Url later moves away from a local address.
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        Public Event CheckKeyCompleted As CheckKeyCompletedEventHandler
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.telterel.com/CheckKey", RequestNamespace:="http://www.telterel.com", ResponseNamespace:="http://www.telterel.com", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CheckKey(ByVal myKey As String, ByVal IP As String, ByVal myRandNum As Integer) As String
            ' The array order must match the parameter order in the request; element 0 is the
            ' reply string.
            Dim results() As Object = Me.Invoke("CheckKey", New Object() {myKey, IP, myRandNum})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub CheckKeyAsync(ByVal myKey As String, ByVal IP As String, ByVal myRandNum As Integer)
            Me.CheckKeyAsync(myKey, IP, myRandNum, Nothing)
        End Sub
        
        Public Overloads Sub CheckKeyAsync(ByVal myKey As String, ByVal IP As String, ByVal myRandNum As Integer, ByVal userState As Object)
            ' The callback delegate is created once and reused for every later async call.
            If (Me.CheckKeyOperationCompleted Is Nothing) Then
                Me.CheckKeyOperationCompleted = AddressOf Me.OnCheckKeyOperationCompleted
            End If
            ' The argument array uses the same order as CheckKey. userState comes back in the
            ' completion arguments and is also the key CancelAsync uses to pick the call.
            Me.InvokeAsync("CheckKey", New Object() {myKey, IP, myRandNum}, Me.CheckKeyOperationCompleted, userState)
        End Sub
        
        Private Sub OnCheckKeyOperationCompleted(ByVal arg As Object)
            ' With no handler attached, the reply and any error are discarded.
            If (Not (Me.CheckKeyCompletedEvent) Is Nothing) Then
                ' Results, Error, Cancelled and UserState are copied over so handlers receive them
                ' typed as CheckKeyCompletedEventArgs.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent CheckKeyCompleted(Me, New CheckKeyCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            ' userState selects which pending call to cancel.
            MyBase.CancelAsync(userState)
        End Sub
        
        ''' <summary>
        ''' Returns true only for the host name localhost, compared ignoring case, on port 1024 or
        ''' above. Nothing or an empty string gives false without parsing.
        ''' </summary>
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            ' A non-empty string that is not a valid absolute URI throws here.
            Dim wsUri As System.Uri = New System.Uri(url)
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            Return false
        End Function
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.3053"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class CheckKeyCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Raw reply array from the service call, of which only element 0 is read.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As String
            Get
                ' This throws the call's error, or throws if the call was cancelled, before the
                ' result is read.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Signature for CheckKeyCompleted handlers. The sender is the Service1 instance that raised
    ''' the event.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.3053")>  _
    Public Delegate Sub CheckKeyCompletedEventHandler(ByVal sender As Object, ByVal e As CheckKeyCompletedEventArgs)
    
End Namespace
