' Client proxy that calls two remote SOAP operations, ExecuteWebSQL and OpenWebSQLDataSet, over
' HTTP through SoapHttpClientProtocol, either blocking or asynchronously. Blocking calls pack
' their arguments in parameter order into an object array, hand it to Invoke, and unpack
' results(0) as the Boolean return and, for OpenWebSQLDataSet, results(1) as the DataSet.
' Asynchronous calls go through InvokeAsync to a lazily created callback, which wraps the base
' result in a typed event-args class and raises the matching Completed event. The constructor and
' the shadowed Url and UseDefaultCredentials properties share one flag that decides whether
' default credentials follow a change of endpoint.
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace CommonDBWeb
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2046.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="ServiceSoap", [Namespace]:="http://software.example/")>  _
    Public Class Service
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Callback handed to InvokeAsync for ExecuteWebSQL; it stays Nothing until the first async
        ''' call creates it, and that delegate is reused after that.
        ''' </summary>
        Private ExecuteWebSQLOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Same lazily created callback, used for OpenWebSQLDataSet.
        ''' </summary>
        Private OpenWebSQLDataSetOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' While false, moving Url from a localhost endpoint to a non-local one turns default
        ''' credentials off; it becomes true once a caller sets UseDefaultCredentials or the
        ''' starting URL is not local.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        '''<remarks/>
        Public Sub New()
            MyBase.New
            ' Assigning through Me.Url runs the shadowed setter rather than setting the base
            ' property directly.
            Me.Url = My.MySettings.Default.CommonDBLayer_localhost_Service
            ' For a localhost endpoint on port 1024 or above, default credentials are switched on
            ' but counted as implicit, so a later move to a remote URL can switch them back off.
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                Me.UseDefaultCredentials = true
                ' Must come after the assignment above, whose shadowed setter has just set the
                ' flag to true; resetting it here is what marks the credentials as implicit.
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' For any other endpoint the base default is kept and treated as an explicit
                ' choice, so later Url changes never touch the credentials.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                ' Credentials are cleared only when the current URL is local, they were set
                ' implicitly, and the new URL is not local. For example, moving from localhost
                ' port 8080 to another host, or to localhost port 80, turns them off, while moving
                ' to localhost port 9000 keeps them.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    MyBase.UseDefaultCredentials = false
                End If
                ' Assigned after the check, because the check has to read the old base URL.
                MyBase.Url = value
            End Set
        End Property
        
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                MyBase.UseDefaultCredentials = value
                ' Any direct assignment, true or false, pins the setting, so later Url changes
                ' leave it alone.
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        '''<remarks/>
        Public Event ExecuteWebSQLCompleted As ExecuteWebSQLCompletedEventHandler
        
        '''<remarks/>
        Public Event OpenWebSQLDataSetCompleted As OpenWebSQLDataSetCompletedEventHandler
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://software.example/ExecuteWebSQL", RequestNamespace:="http://software.example/", ResponseNamespace:="http://software.example/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ExecuteWebSQL([v_strSQL] As String, [v_strMSAccessDBName] As String, [v_strMSAccessSystemDB] As String, [v_strMSAccessUserID] As String, [v_strMSAccessPassword] As String, [v_strMSDBPassword] As String, [v_strOLEDBConnect] As String, [v_strOLEDBUserID] As String, [v_strOLEDBPassword] As String) As Boolean
            ' The array order must match the service's parameter order; results(0) carries the
            ' Boolean reply.
            Dim results() As Object = Me.Invoke("ExecuteWebSQL", New Object() {[v_strSQL], [v_strMSAccessDBName], [v_strMSAccessSystemDB], [v_strMSAccessUserID], [v_strMSAccessPassword], [v_strMSDBPassword], [v_strOLEDBConnect], [v_strOLEDBUserID], [v_strOLEDBPassword]})
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub ExecuteWebSQLAsync([v_strSQL] As String, [v_strMSAccessDBName] As String, [v_strMSAccessSystemDB] As String, [v_strMSAccessUserID] As String, [v_strMSAccessPassword] As String, [v_strMSDBPassword] As String, [v_strOLEDBConnect] As String, [v_strOLEDBUserID] As String, [v_strOLEDBPassword] As String)
            ' Overload without userState; the outcome arrives only through ExecuteWebSQLCompleted.
            Me.ExecuteWebSQLAsync([v_strSQL], [v_strMSAccessDBName], [v_strMSAccessSystemDB], [v_strMSAccessUserID], [v_strMSAccessPassword], [v_strMSDBPassword], [v_strOLEDBConnect], [v_strOLEDBUserID], [v_strOLEDBPassword], Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub ExecuteWebSQLAsync([v_strSQL] As String, [v_strMSAccessDBName] As String, [v_strMSAccessSystemDB] As String, [v_strMSAccessUserID] As String, [v_strMSAccessPassword] As String, [v_strMSDBPassword] As String, [v_strOLEDBConnect] As String, [v_strOLEDBUserID] As String, [v_strOLEDBPassword] As String, ByVal userState As Object)
            ' The delegate is created once and reused by every later async call.
            If (Me.ExecuteWebSQLOperationCompleted Is Nothing) Then
                Me.ExecuteWebSQLOperationCompleted = AddressOf Me.OnExecuteWebSQLOperationCompleted
            End If
            Me.InvokeAsync("ExecuteWebSQL", New Object() {[v_strSQL], [v_strMSAccessDBName], [v_strMSAccessSystemDB], [v_strMSAccessUserID], [v_strMSAccessPassword], [v_strMSDBPassword], [v_strOLEDBConnect], [v_strOLEDBUserID], [v_strOLEDBPassword]}, Me.ExecuteWebSQLOperationCompleted, userState)
        End Sub
        
        Private Sub OnExecuteWebSQLOperationCompleted(ByVal arg As Object)
            ' ExecuteWebSQLCompletedEvent is the backing delegate field that Visual Basic creates
            ' for the event; with no handler attached, no event args are built.
            If (Not (Me.ExecuteWebSQLCompletedEvent) Is Nothing) Then
                ' The base class passes InvokeCompletedEventArgs here, carrying results, error,
                ' cancellation and the caller's userState.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ExecuteWebSQLCompleted(Me, New ExecuteWebSQLCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://software.example/OpenWebSQLDataSet", RequestNamespace:="http://software.example/", ResponseNamespace:="http://software.example/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function OpenWebSQLDataSet([v_strSQL] As String, ByRef [r_objDataSet] As DataSet, [v_strDataSetName] As String, [v_strMSAccessDBName] As String, [v_strMSAccessSystemDB] As String, [v_strMSAccessUserID] As String, [v_strMSAccessPassword] As String, [v_strMSDBPassword] As String, [v_strOLEDBConnect] As String, [v_strOLEDBUserID] As String, [v_strOLEDBPassword] As String) As Boolean
            ' r_objDataSet is sent as the second argument, so the service receives the caller's
            ' DataSet as well as returning one.
            Dim results() As Object = Me.Invoke("OpenWebSQLDataSet", New Object() {[v_strSQL], [r_objDataSet], [v_strDataSetName], [v_strMSAccessDBName], [v_strMSAccessSystemDB], [v_strMSAccessUserID], [v_strMSAccessPassword], [v_strMSDBPassword], [v_strOLEDBConnect], [v_strOLEDBUserID], [v_strOLEDBPassword]})
            ' The caller's variable is replaced with the DataSet from the response, not merged
            ' into the one passed in.
            [r_objDataSet] = CType(results(1),DataSet)
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub OpenWebSQLDataSetAsync([v_strSQL] As String, ByVal [r_objDataSet] As DataSet, [v_strDataSetName] As String, [v_strMSAccessDBName] As String, [v_strMSAccessSystemDB] As String, [v_strMSAccessUserID] As String, [v_strMSAccessPassword] As String, [v_strMSDBPassword] As String, [v_strOLEDBConnect] As String, [v_strOLEDBUserID] As String, [v_strOLEDBPassword] As String)
            ' In the async form the DataSet is passed ByVal; the returned DataSet is reachable
            ' only through the event args property r_objDataSet.
            Me.OpenWebSQLDataSetAsync([v_strSQL], [r_objDataSet], [v_strDataSetName], [v_strMSAccessDBName], [v_strMSAccessSystemDB], [v_strMSAccessUserID], [v_strMSAccessPassword], [v_strMSDBPassword], [v_strOLEDBConnect], [v_strOLEDBUserID], [v_strOLEDBPassword], Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub OpenWebSQLDataSetAsync([v_strSQL] As String, ByVal [r_objDataSet] As DataSet, [v_strDataSetName] As String, [v_strMSAccessDBName] As String, [v_strMSAccessSystemDB] As String, [v_strMSAccessUserID] As String, [v_strMSAccessPassword] As String, [v_strMSDBPassword] As String, [v_strOLEDBConnect] As String, [v_strOLEDBUserID] As String, [v_strOLEDBPassword] As String, ByVal userState As Object)
            ' Lazily created once, like the ExecuteWebSQL callback.
            If (Me.OpenWebSQLDataSetOperationCompleted Is Nothing) Then
                Me.OpenWebSQLDataSetOperationCompleted = AddressOf Me.OnOpenWebSQLDataSetOperationCompleted
            End If
            Me.InvokeAsync("OpenWebSQLDataSet", New Object() {[v_strSQL], [r_objDataSet], [v_strDataSetName], [v_strMSAccessDBName], [v_strMSAccessSystemDB], [v_strMSAccessUserID], [v_strMSAccessPassword], [v_strMSDBPassword], [v_strOLEDBConnect], [v_strOLEDBUserID], [v_strOLEDBPassword]}, Me.OpenWebSQLDataSetOperationCompleted, userState)
        End Sub
        
        Private Sub OnOpenWebSQLDataSetOperationCompleted(ByVal arg As Object)
            ' Raises OpenWebSQLDataSetCompleted only when a handler is attached.
            If (Not (Me.OpenWebSQLDataSetCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent OpenWebSQLDataSetCompleted(Me, New OpenWebSQLDataSetCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            ' Forwards to the base class, which cancels the pending call that was started with
            ' this userState.
            MyBase.CancelAsync(userState)
        End Sub
        
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            ' System.Uri throws UriFormatException for a relative or malformed string, so a bad
            ' URL surfaces here as an exception rather than a false result.
            Dim wsUri As System.Uri = New System.Uri(url)
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            Return false
        End Function
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2046.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class ExecuteWebSQLCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Raw result array from the base call; index 0 holds the Boolean reply.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As Boolean
            Get
                ' RaiseExceptionIfNecessary throws if the call failed or was cancelled, so Result
                ' can only be read from a call that completed normally.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),Boolean)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2046.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class OpenWebSQLDataSetCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Index 0 holds the Boolean reply, and index 1 holds the DataSet sent back by the service.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As Boolean
            Get
                Me.RaiseExceptionIfNecessary
                ' The same guard applies to both properties; a failed or cancelled call throws
                ' here instead of returning a default.
                Return CType(Me.results(0),Boolean)
            End Get
        End Property
        
        '''<remarks/>
        Public ReadOnly Property r_objDataSet() As DataSet
            Get
                Me.RaiseExceptionIfNecessary
                ' Index 1 matches the position the blocking OpenWebSQLDataSet reads the DataSet
                ' from.
                Return CType(Me.results(1),DataSet)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2046.0")>  _
    Public Delegate Sub ExecuteWebSQLCompletedEventHandler(ByVal sender As Object, ByVal e As ExecuteWebSQLCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2046.0")>  _
    Public Delegate Sub OpenWebSQLDataSetCompletedEventHandler(ByVal sender As Object, ByVal e As OpenWebSQLDataSetCompletedEventArgs)
    
End Namespace
