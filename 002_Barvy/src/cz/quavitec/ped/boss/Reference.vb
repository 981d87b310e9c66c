Imports System
Imports System.ComponentModel
Imports System.Data
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization
Imports System.CodeDom.Compiler


Namespace cz.quavitec.ped.boss
    
    ''' <summary>
    ''' Client for a SOAP service. Each remote operation has a blocking method that passes the
    ''' operation name and an argument array to Invoke. It also has an Async pair that calls
    ''' InvokeAsync and reports back through a matching Completed event. The binding attribute names
    ''' the service binding and supplies the namespace used in every request.
    ''' </summary>
    <CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.3053"),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="Service1Soap", [Namespace]:="http://tempuri.org/")>  _
    Public Class Service1
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Each operation has one cached callback, created on its first Async call and reused
        ''' afterwards, so InvokeAsync receives the same delegate instance for that operation every
        ''' time.
        ''' </summary>
        Private spojeníOperationCompleted As System.Threading.SendOrPostCallback
        
        Private VlozRadek1OperationCompleted As System.Threading.SendOrPostCallback
        
        Private updateOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Like the other callbacks, this stays Nothing until VymaztabulkuAsync is first called.
        ''' </summary>
        Private VymaztabulkuOperationCompleted As System.Threading.SendOrPostCallback
        
        Private VytvortabulkuOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' False only while the credentials were forced on because the address is local; any caller
        ''' assignment sets it True. The Url setter reads it to decide whether it may undo that
        ''' forced value.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        '<remarks/>
        Public Sub New()
            MyBase.New()
            ' The endpoint address comes from the application settings and goes through the
            ' shadowed Url setter below.
            Me.Url = Global.Barvy.MySettings.Default.Barvy_cz_quavitec_ped_boss_Service1
            ' A localhost endpoint on port 1024 or above (see IsLocalFileSystemWebService) gets
            ' the default credentials of the current user automatically.
            If (Me.IsLocalFileSystemWebService(Me.Url) = True) Then
                Me.UseDefaultCredentials = True
                ' Assigning through the shadowed property above marked the setting explicit, so
                ' the flag is cleared again to record that the value was forced rather than chosen
                ' by a caller.
                Me.useDefaultCredentialsSetExplicitly = False
            Else
                ' For any other endpoint the base default is kept and treated as explicit, so
                ' later Url changes leave it alone.
                Me.useDefaultCredentialsSetExplicitly = True
            End If
        End Sub

        ''' <summary>
        ''' Shadows the base Url so that moving away from a local endpoint can withdraw credentials
        ''' that were only switched on for it.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                ' Example: built with a localhost URL on port 8080, credentials are forced on and
                ' the flag is False. Setting Url to a remote host then turns them off, while
                ' setting it to another local URL leaves them on.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' Writes the base property directly, so the flag is not set to True here.
                    MyBase.UseDefaultCredentials = false
                End If
                ' The new address is stored in every case; only the credential change is
                ' conditional.
                MyBase.Url = value
            End Set
        End Property
        
        ''' <summary>
        ''' Shadows the base property so that any caller assignment, even of the current value,
        ''' marks the setting as explicit and shields it from the Url setter.
        ''' </summary>
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                MyBase.UseDefaultCredentials = value
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        '<remarks/>
        Public Event spojeníCompleted As spojeníCompletedEventHandler
        
        '<remarks/>
        Public Event VlozRadek1Completed As VlozRadek1CompletedEventHandler
        
        '<remarks/>
        Public Event updateCompleted As updateCompletedEventHandler
        
        '<remarks/>
        Public Event VymaztabulkuCompleted As VymaztabulkuCompletedEventHandler
        
        '<remarks/>
        Public Event VytvortabulkuCompleted As VytvortabulkuCompletedEventHandler
        
        ''' <summary>
        ''' Binds this method to the operation's SOAP action with document/literal wrapped encoding,
        ''' so arguments travel as child elements of one wrapper element.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/spojení", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub spojení(ByVal iJmenoDatabaze As String, ByVal Isql As String, ByRef IDataset As System.Data.DataSet)
            ' The DataSet is sent as an argument and also received back as the first entry of the
            ' results array.
            Dim results() As Object = Me.Invoke("spojení", New Object() {iJmenoDatabaze, Isql, IDataset})
            ' The caller's variable is replaced by the DataSet the service returns, not filled in
            ' place.
            IDataset = CType(results(0),System.Data.DataSet)
        End Sub
        
        '<remarks/>
        Public Overloads Sub spojeníAsync(ByVal iJmenoDatabaze As String, ByVal Isql As String, ByVal IDataset As System.Data.DataSet)
            ' Forwards with no user state, so completion handlers see Nothing as UserState.
            Me.spojeníAsync(iJmenoDatabaze, Isql, IDataset, Nothing)
        End Sub
        
        '<remarks/>
        Public Overloads Sub spojeníAsync(ByVal iJmenoDatabaze As String, ByVal Isql As String, ByVal IDataset As System.Data.DataSet, ByVal userState As Object)
            ' The callback is bound on first use and kept for later calls.
            If (Me.spojeníOperationCompleted Is Nothing) Then
                Me.spojeníOperationCompleted = AddressOf Me.OnspojeníOperationCompleted
            End If
            ' Returns at once, and the result arrives later through OnspojeníOperationCompleted.
            ' Because the DataSet is passed ByVal here, the caller reads the returned one from the
            ' event arguments instead.
            Me.InvokeAsync("spojení", New Object() {iJmenoDatabaze, Isql, IDataset}, Me.spojeníOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs when the asynchronous call finishes, through the synchronization context that was
        ''' current when InvokeAsync started it.
        ''' </summary>
        Private Sub OnspojeníOperationCompleted(ByVal arg As Object)
            ' spojeníCompletedEvent is the backing field Visual Basic creates for the event;
            ' checking it skips building arguments when nobody has subscribed.
            If (Not (Me.spojeníCompletedEvent) Is Nothing) Then
                ' The base class passes InvokeCompletedEventArgs typed as Object, so it is cast
                ' back to reach Results, Error, Cancelled and UserState.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Only this operation wraps the results array in its own argument type, so
                ' handlers can read the returned DataSet.
                RaiseEvent spojeníCompleted(Me, New spojeníCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/VlozRadek1", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub VlozRadek1(ByVal iJmenoDatabaze As String, ByVal isql As String)
            ' Nothing comes back; a SOAP fault from the server surfaces as an exception thrown by
            ' Invoke.
            Me.Invoke("VlozRadek1", New Object() {iJmenoDatabaze, isql})
        End Sub
        
        '<remarks/>
        Public Overloads Sub VlozRadek1Async(ByVal iJmenoDatabaze As String, ByVal isql As String)
            ' Same shape as the other Async overloads without a user state.
            Me.VlozRadek1Async(iJmenoDatabaze, isql, Nothing)
        End Sub
        
        '<remarks/>
        Public Overloads Sub VlozRadek1Async(ByVal iJmenoDatabaze As String, ByVal isql As String, ByVal userState As Object)
            If (Me.VlozRadek1OperationCompleted Is Nothing) Then
                ' Bound once per proxy instance and reused by every later VlozRadek1Async call.
                Me.VlozRadek1OperationCompleted = AddressOf Me.OnVlozRadek1OperationCompleted
            End If
            Me.InvokeAsync("VlozRadek1", New Object() {iJmenoDatabaze, isql}, Me.VlozRadek1OperationCompleted, userState)
        End Sub
        
        Private Sub OnVlozRadek1OperationCompleted(ByVal arg As Object)
            If (Not (Me.VlozRadek1CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Only error, cancellation and user state are reported, because the operation
                ' returns no value.
                RaiseEvent VlozRadek1Completed(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/update", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub update(ByVal iJmenoDatabaze As String, ByVal isql As String)
            ' The database name and SQL text are sent to the server as given.
            Me.Invoke("update", New Object() {iJmenoDatabaze, isql})
        End Sub
        
        '<remarks/>
        Public Overloads Sub updateAsync(ByVal iJmenoDatabaze As String, ByVal isql As String)
            Me.updateAsync(iJmenoDatabaze, isql, Nothing)
        End Sub
        
        '<remarks/>
        Public Overloads Sub updateAsync(ByVal iJmenoDatabaze As String, ByVal isql As String, ByVal userState As Object)
            If (Me.updateOperationCompleted Is Nothing) Then
                Me.updateOperationCompleted = AddressOf Me.OnupdateOperationCompleted
            End If
            ' Returns immediately; failures are reported in the Error of the updateCompleted
            ' arguments rather than thrown here.
            Me.InvokeAsync("update", New Object() {iJmenoDatabaze, isql}, Me.updateOperationCompleted, userState)
        End Sub
        
        Private Sub OnupdateOperationCompleted(ByVal arg As Object)
            If (Not (Me.updateCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent updateCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Vymaztabulku", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub Vymaztabulku(ByVal iJmenoDatabaze As String, ByVal iTabulka As String)
            ' Unlike the other operations, the second argument is a table name rather than SQL
            ' text.
            Me.Invoke("Vymaztabulku", New Object() {iJmenoDatabaze, iTabulka})
        End Sub
        
        '<remarks/>
        Public Overloads Sub VymaztabulkuAsync(ByVal iJmenoDatabaze As String, ByVal iTabulka As String)
            Me.VymaztabulkuAsync(iJmenoDatabaze, iTabulka, Nothing)
        End Sub
        
        '<remarks/>
        Public Overloads Sub VymaztabulkuAsync(ByVal iJmenoDatabaze As String, ByVal iTabulka As String, ByVal userState As Object)
            If (Me.VymaztabulkuOperationCompleted Is Nothing) Then
                Me.VymaztabulkuOperationCompleted = AddressOf Me.OnVymaztabulkuOperationCompleted
            End If
            Me.InvokeAsync("Vymaztabulku", New Object() {iJmenoDatabaze, iTabulka}, Me.VymaztabulkuOperationCompleted, userState)
        End Sub
        
        Private Sub OnVymaztabulkuOperationCompleted(ByVal arg As Object)
            If (Not (Me.VymaztabulkuCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Handlers should check Error and Cancelled, since no result is carried.
                RaiseEvent VymaztabulkuCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Vytvortabulku", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub Vytvortabulku(ByVal iJmenoDatabaze As String, ByVal isql As String)
            ' Takes a database name and SQL text, the same pair of arguments as VlozRadek1 and
            ' update.
            Me.Invoke("Vytvortabulku", New Object() {iJmenoDatabaze, isql})
        End Sub
        
        '<remarks/>
        Public Overloads Sub VytvortabulkuAsync(ByVal iJmenoDatabaze As String, ByVal isql As String)
            Me.VytvortabulkuAsync(iJmenoDatabaze, isql, Nothing)
        End Sub
        
        '<remarks/>
        Public Overloads Sub VytvortabulkuAsync(ByVal iJmenoDatabaze As String, ByVal isql As String, ByVal userState As Object)
            If (Me.VytvortabulkuOperationCompleted Is Nothing) Then
                Me.VytvortabulkuOperationCompleted = AddressOf Me.OnVytvortabulkuOperationCompleted
            End If
            ' Completion is delivered through OnVytvortabulkuOperationCompleted and the
            ' VytvortabulkuCompleted event.
            Me.InvokeAsync("Vytvortabulku", New Object() {iJmenoDatabaze, isql}, Me.VytvortabulkuOperationCompleted, userState)
        End Sub
        
        Private Sub OnVytvortabulkuOperationCompleted(ByVal arg As Object)
            If (Not (Me.VytvortabulkuCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent VytvortabulkuCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '<remarks/>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            ' Forwards to the base class, which identifies the pending call by the user state
            ' given to the Async method.
            MyBase.CancelAsync(userState)
        End Sub
        
        ''' <summary>
        ''' An address counts as local only when its host is localhost (in any letter case) and its
        ''' port is 1024 or higher. For example, localhost on port 8080 counts, but localhost on
        ''' port 80 or a numeric loopback address does not.
        ''' </summary>
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            ' A missing address is reported as not local without being parsed.
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            ' A relative or malformed address makes the Uri constructor throw, and the exception
            ' reaches the constructor or Url setter that called this.
            Dim wsUri As System.Uri = New System.Uri(url)
            ' The host comparison is ordinal and ignores case, so LOCALHOST matches too.
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            Return false
        End Function
    End Class
    
    '<remarks/>
    <CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.3053"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class spojeníCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' The raw results array from the response; index 0 holds the returned DataSet.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Friend, so only code in this assembly can create these arguments.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '<remarks/>
        Public ReadOnly Property IDataset() As System.Data.DataSet
            Get
                ' Throws first if the call failed or was cancelled, so reading the property never
                ' hands out a DataSet from an unsuccessful call.
                Me.RaiseExceptionIfNecessary
                ' The cast gives Nothing if the service returned no DataSet.
                Return CType(Me.results(0),System.Data.DataSet)
            End Get
        End Property
    End Class
    
    '<remarks/>
    <CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.3053")>  _
    Public Delegate Sub spojeníCompletedEventHandler(ByVal sender As Object, ByVal e As spojeníCompletedEventArgs)
    
    '<remarks/>
    <CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.3053")>  _
    Public Delegate Sub VlozRadek1CompletedEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)
    
    '<remarks/>
    <CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.3053")>  _
    Public Delegate Sub updateCompletedEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)
    
    '<remarks/>
    <CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.3053")>  _
    Public Delegate Sub VymaztabulkuCompletedEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)
    
    '<remarks/>
    <CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.3053")>  _
    Public Delegate Sub VytvortabulkuCompletedEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)
    
End Namespace
