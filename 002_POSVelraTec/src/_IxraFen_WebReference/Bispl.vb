Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Data
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace _IxraFen_WebReference
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="BisplSoap", [Namespace]:="http://tempuri.org/")>  _
    Partial Public Class Bispl
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Each of these five callback fields is Nothing until the first async call of its web
        ''' method. The matching Async overload then sets it, and every later call of that method
        ''' reuses the same delegate.
        ''' </summary>
        Private FireQueryOperationCompleted As System.Threading.SendOrPostCallback
        
        Private RetrDataOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SaveDataOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetDataOperationCompleted As System.Threading.SendOrPostCallback
        
        Private LoginOperationCompleted As System.Threading.SendOrPostCallback
        
        '''<remarks/>
        Public Sub New()
            MyBase.New
            ' The endpoint address comes from the default application settings, so changing that
            ' setting moves every new instance to another server. Url can still be reassigned
            ' after construction, before any call.
            Me.Url = Global.POS_VelraTec.My.MySettings.Default.POS_LandaFen__IxraFen_WebReference_Dordetix
        End Sub
        
        '''<remarks/>
        Public Event FireQueryCompleted As FireQueryCompletedEventHandler
        
        '''<remarks/>
        Public Event RetrDataCompleted As RetrDataCompletedEventHandler
        
        '''<remarks/>
        Public Event SaveDataCompleted As SaveDataCompletedEventHandler
        
        '''<remarks/>
        Public Event GetDataCompleted As GetDataCompletedEventHandler
        
        '''<remarks/>
        Public Event LoginCompleted As LoginCompletedEventHandler
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/FireQuery", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function FireQuery(ByVal Qry As String, ByVal DsnName As String, ByVal UserName As String, ByVal Passw As String) As Boolean
            ' Invoke sends the four arguments in this order as the request body and blocks until
            ' the reply arrives. A SOAP fault or HTTP failure comes back as an exception, not as
            ' False.
            Dim results() As Object = Me.Invoke("FireQuery", New Object() {Qry, DsnName, UserName, Passw})
            ' Slot 0 of the reply array always holds the method's return value; any ByRef values
            ' follow it.
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub FireQueryAsync(ByVal Qry As String, ByVal DsnName As String, ByVal UserName As String, ByVal Passw As String)
            ' Passing Nothing as userState means this call can't be told apart from other pending
            ' FireQuery calls in the completion event, and it can't be cancelled on its own.
            Me.FireQueryAsync(Qry, DsnName, UserName, Passw, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub FireQueryAsync(ByVal Qry As String, ByVal DsnName As String, ByVal UserName As String, ByVal Passw As String, ByVal userState As Object)
            ' The delegate is created lazily, so a client that only makes synchronous calls never
            ' allocates it.
            If (Me.FireQueryOperationCompleted Is Nothing) Then
                Me.FireQueryOperationCompleted = AddressOf Me.OnFireQueryOperationCompleted
            End If
            ' InvokeAsync returns at once. The reply is delivered later to
            ' OnFireQueryOperationCompleted through the synchronization context captured here,
            ' which is the UI thread when called from a form.
            Me.InvokeAsync("FireQuery", New Object() {Qry, DsnName, UserName, Passw}, Me.FireQueryOperationCompleted, userState)
        End Sub
        
        Private Sub OnFireQueryOperationCompleted(ByVal arg As Object)
            ' FireQueryCompletedEvent is the hidden delegate behind the FireQueryCompleted event.
            ' With no handler attached, the reply and any error are dropped without notice.
            If (Not (Me.FireQueryCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and the caller's userState are passed on unchanged, so
                ' a handler must check Error and Cancelled before it reads the result.
                RaiseEvent FireQueryCompleted(Me, New FireQueryCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RetrData", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function RetrData(ByRef ds As System.Data.DataSet, ByVal TblName As String, ByVal Qry As String, ByVal DsnName As String, ByVal UserName As String, ByVal Passw As String) As Object
            ' ds goes out in the request and also comes back, because it is ByRef. The reply
            ' carries the return value first and the dataset second.
            Dim results() As Object = Me.Invoke("RetrData", New Object() {ds, TblName, Qry, DsnName, UserName, Passw})
            ' The caller's variable is replaced by the dataset read from the reply, so another
            ' reference to the old object won't see the returned rows.
            ds = CType(results(1),System.Data.DataSet)
            ' For example, a reply of {value, dataset} returns value here and leaves dataset in
            ' ds. The return type is Object, so callers must cast it.
            Return CType(results(0),Object)
        End Function
        
        '''<remarks/>
        Public Overloads Sub RetrDataAsync(ByVal ds As System.Data.DataSet, ByVal TblName As String, ByVal Qry As String, ByVal DsnName As String, ByVal UserName As String, ByVal Passw As String)
            ' Without a userState, concurrent RetrData calls give handlers no way to match each
            ' reply to its request.
            Me.RetrDataAsync(ds, TblName, Qry, DsnName, UserName, Passw, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub RetrDataAsync(ByVal ds As System.Data.DataSet, ByVal TblName As String, ByVal Qry As String, ByVal DsnName As String, ByVal UserName As String, ByVal Passw As String, ByVal userState As Object)
            If (Me.RetrDataOperationCompleted Is Nothing) Then
                Me.RetrDataOperationCompleted = AddressOf Me.OnRetrDataOperationCompleted
            End If
            ' In this form ds is ByVal, so the returned dataset reaches the caller only through
            ' the RetrDataCompleted event arguments, never through the variable passed in.
            Me.InvokeAsync("RetrData", New Object() {ds, TblName, Qry, DsnName, UserName, Passw}, Me.RetrDataOperationCompleted, userState)
        End Sub
        
        Private Sub OnRetrDataOperationCompleted(ByVal arg As Object)
            If (Not (Me.RetrDataCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The arguments wrap the whole results array, so a handler finds both the return
                ' value and the returned dataset there.
                RaiseEvent RetrDataCompleted(Me, New RetrDataCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/SaveData", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SaveData(ByVal ds As System.Data.DataSet, ByVal TblName As String, ByVal Qry As String, ByVal DsnName As String, ByVal UserName As String, ByVal Passw As String, ByRef ErrMsg As String) As Object
            ' ErrMsg is sent to the server as well as read back, so any text it holds on entry
            ' goes out in the request.
            Dim results() As Object = Me.Invoke("SaveData", New Object() {ds, TblName, Qry, DsnName, UserName, Passw, ErrMsg})
            ' ErrMsg is overwritten from slot 1 even when the call succeeds, so any earlier text
            ' in the caller's variable is lost.
            ErrMsg = CType(results(1),String)
            ' The result is typed Object and holds whatever the server serialized. Callers have to
            ' cast it before use.
            Return CType(results(0),Object)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SaveDataAsync(ByVal ds As System.Data.DataSet, ByVal TblName As String, ByVal Qry As String, ByVal DsnName As String, ByVal UserName As String, ByVal Passw As String, ByVal ErrMsg As String)
            Me.SaveDataAsync(ds, TblName, Qry, DsnName, UserName, Passw, ErrMsg, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SaveDataAsync(ByVal ds As System.Data.DataSet, ByVal TblName As String, ByVal Qry As String, ByVal DsnName As String, ByVal UserName As String, ByVal Passw As String, ByVal ErrMsg As String, ByVal userState As Object)
            If (Me.SaveDataOperationCompleted Is Nothing) Then
                Me.SaveDataOperationCompleted = AddressOf Me.OnSaveDataOperationCompleted
            End If
            ' ErrMsg is ByVal in this overload, so the server's message is available only from the
            ' SaveDataCompleted event arguments.
            Me.InvokeAsync("SaveData", New Object() {ds, TblName, Qry, DsnName, UserName, Passw, ErrMsg}, Me.SaveDataOperationCompleted, userState)
        End Sub
        
        Private Sub OnSaveDataOperationCompleted(ByVal arg As Object)
            If (Not (Me.SaveDataCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SaveDataCompleted(Me, New SaveDataCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetData", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetData(ByVal Qry As String, ByVal DsnName As String, ByVal UserName As String, ByVal Passw As String) As String
            ' The result comes back as one string rather than a dataset, so any parsing of the
            ' rows is left to the caller.
            Dim results() As Object = Me.Invoke("GetData", New Object() {Qry, DsnName, UserName, Passw})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetDataAsync(ByVal Qry As String, ByVal DsnName As String, ByVal UserName As String, ByVal Passw As String)
            Me.GetDataAsync(Qry, DsnName, UserName, Passw, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetDataAsync(ByVal Qry As String, ByVal DsnName As String, ByVal UserName As String, ByVal Passw As String, ByVal userState As Object)
            If (Me.GetDataOperationCompleted Is Nothing) Then
                ' The delegate is kept after the call finishes, so later GetData calls reuse it
                ' and don't allocate a new one.
                Me.GetDataOperationCompleted = AddressOf Me.OnGetDataOperationCompleted
            End If
            ' The argument order must match the synchronous GetData, because both send their
            ' arguments as the same request.
            Me.InvokeAsync("GetData", New Object() {Qry, DsnName, UserName, Passw}, Me.GetDataOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetDataOperationCompleted(ByVal arg As Object)
            ' With no GetDataCompleted handler attached, both the returned string and any error
            ' are discarded.
            If (Not (Me.GetDataCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetDataCompleted(Me, New GetDataCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Login", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Login(ByVal CardId As String, ByVal DsnName As String, ByVal UserName As String, ByVal Passw As String, ByVal LocalDataFile As String) As String
            ' Login sends the card id and LocalDataFile along with the same connection arguments
            ' as the other methods. The server's string reply is returned unchanged.
            Dim results() As Object = Me.Invoke("Login", New Object() {CardId, DsnName, UserName, Passw, LocalDataFile})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub LoginAsync(ByVal CardId As String, ByVal DsnName As String, ByVal UserName As String, ByVal Passw As String, ByVal LocalDataFile As String)
            Me.LoginAsync(CardId, DsnName, UserName, Passw, LocalDataFile, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub LoginAsync(ByVal CardId As String, ByVal DsnName As String, ByVal UserName As String, ByVal Passw As String, ByVal LocalDataFile As String, ByVal userState As Object)
            If (Me.LoginOperationCompleted Is Nothing) Then
                Me.LoginOperationCompleted = AddressOf Me.OnLoginOperationCompleted
            End If
            ' As with the other async methods, any failure arrives in the Error property of the
            ' completion arguments rather than as an exception here.
            Me.InvokeAsync("Login", New Object() {CardId, DsnName, UserName, Passw, LocalDataFile}, Me.LoginOperationCompleted, userState)
        End Sub
        
        Private Sub OnLoginOperationCompleted(ByVal arg As Object)
            If (Not (Me.LoginCompletedEvent) Is Nothing) Then
                ' The cast cannot fail, because the base class always passes
                ' InvokeCompletedEventArgs to this callback.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent LoginCompleted(Me, New LoginCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            ' This cancels the pending call that was started with this same userState object,
            ' unless it has already finished. If a handler is attached, that call's completion
            ' event then reports Cancelled.
            MyBase.CancelAsync(userState)
        End Sub
    End Class
End Namespace
