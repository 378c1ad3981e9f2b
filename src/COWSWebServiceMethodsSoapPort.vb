Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization


''' <summary>
''' Client proxy for the registration and inventory service. Every operation follows one shape:
''' a synchronous call, a Begin/End pair, and an ...Async call that reports through a
''' ...Completed event.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "2.0.50727.42"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Web.Services.WebServiceBindingAttribute(Name:="COWSWebServiceMethodsSoapPort", [Namespace]:="http://lanvetec.com/COWSWebservice/wsdl/")>  _
Public Class COWSWebServiceMethodsSoapPort
    Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
    
    ''' <summary>
    ''' One cached completion callback per operation. Each stays Nothing until that operation's
    ''' first ...Async call.
    ''' </summary>
    Private RegTempOperationCompleted As System.Threading.SendOrPostCallback
    
    ''' <summary>
    ''' Set to OnRegPermOperationCompleted the first time a RegPermAsync call reaches the userState
    ''' overload, which every RegPermAsync call does. All later RegPerm calls on this instance reuse
    ''' it.
    ''' </summary>
    Private RegPermOperationCompleted As System.Threading.SendOrPostCallback
    
    ''' <summary>
    ''' StructureSearchAsync hands this delegate to InvokeAsync. Only the completion args pass
    ''' through it; the ten search arguments never do.
    ''' </summary>
    Private StructureSearchOperationCompleted As System.Threading.SendOrPostCallback
    
    ''' <summary>
    ''' Points at OnSQLQuestOperationCompleted, which rewraps the base class's
    ''' InvokeCompletedEventArgs as SQLQuestCompletedEventArgs.
    ''' </summary>
    Private SQLQuestOperationCompleted As System.Threading.SendOrPostCallback
    
    ''' <summary>
    ''' RegTempURLAsync sets this while it is still Nothing and reads it on every call after that,
    ''' so OnRegTempURLOperationCompleted is its only target.
    ''' </summary>
    Private RegTempURLOperationCompleted As System.Threading.SendOrPostCallback
    
    ''' <summary>
    ''' One delegate serves all RegDetailURL calls in flight at once. Those calls differ only by the
    ''' userState each was started with.
    ''' </summary>
    Private RegDetailURLOperationCompleted As System.Threading.SendOrPostCallback
    
    ''' <summary>
    ''' Completion delegate for RegEditURLAsync. Nothing in the class sets it back to Nothing once
    ''' it is assigned.
    ''' </summary>
    Private RegEditURLOperationCompleted As System.Threading.SendOrPostCallback
    
    ''' <summary>
    ''' Completion delegate for UpdateBatchAsync, bound to OnUpdateBatchOperationCompleted.
    ''' </summary>
    Private UpdateBatchOperationCompleted As System.Threading.SendOrPostCallback
    
    ''' <summary>
    ''' Completion delegate for CreateBatchAsync, bound to OnCreateBatchOperationCompleted.
    ''' </summary>
    Private CreateBatchOperationCompleted As System.Threading.SendOrPostCallback
    
    ''' <summary>
    ''' Kept separate from the next field, so the array form and the no-result form of the temp-ID
    ''' lookup each raise their own event.
    ''' </summary>
    Private GetPermanentRegBatchFromTempIDAsStringArrayOperationCompleted As System.Threading.SendOrPostCallback
    
    ''' <summary>
    ''' Its target raises plain AsyncCompletedEventArgs, because this operation has no result to
    ''' carry.
    ''' </summary>
    Private GetPermanentRegBatchFromTempIDOperationCompleted As System.Threading.SendOrPostCallback
    
    ''' <summary>
    ''' Completion delegate for TestMethodAsync, bound to OnTestMethodOperationCompleted.
    ''' </summary>
    Private TestMethodOperationCompleted As System.Threading.SendOrPostCallback
    
    ''' <summary>
    ''' Completion delegate for CheckStructureAsStringArrayAsync. Its event receives a results array
    ''' whose first element is the String array.
    ''' </summary>
    Private CheckStructureAsStringArrayOperationCompleted As System.Threading.SendOrPostCallback
    
    ''' <summary>
    ''' Completion delegate for CheckStructureAsync. Its target forwards the three-element results
    ''' array that holds the registration number, batch number and found flag.
    ''' </summary>
    Private CheckStructureOperationCompleted As System.Threading.SendOrPostCallback
    
    ''' <summary>
    ''' Completion delegate for the ticket-based barcode lookup, kept apart from the
    ''' credential-based one in the next field.
    ''' </summary>
    Private FetchContainerIDViaBarcodeSSOOperationCompleted As System.Threading.SendOrPostCallback
    
    ''' <summary>
    ''' Completion delegate for FetchContainerIDViaBarcodeAsync.
    ''' </summary>
    Private FetchContainerIDViaBarcodeOperationCompleted As System.Threading.SendOrPostCallback
    
    ''' <summary>
    ''' Completion delegate for RegisterInvCompoundAsync, the operation whose Result is an Integer.
    ''' </summary>
    Private RegisterInvCompoundOperationCompleted As System.Threading.SendOrPostCallback
    
    ''' <summary>
    ''' Completion delegate for ResolveInvCompoundAsync. Its target forwards all three results: the
    ''' return value and the two updated in/out values.
    ''' </summary>
    Private ResolveInvCompoundOperationCompleted As System.Threading.SendOrPostCallback
    
    ''' <summary>
    ''' Completion delegate for InsertInvCompoundAsync.
    ''' </summary>
    Private InsertInvCompoundOperationCompleted As System.Threading.SendOrPostCallback
    
    ''' <summary>
    ''' Completion delegate for UpdateContainerSSOAsync, the ticket form of the container update.
    ''' </summary>
    Private UpdateContainerSSOOperationCompleted As System.Threading.SendOrPostCallback
    
    ''' <summary>
    ''' Completion delegate for UpdateContainerAsync, the credential form of the container update.
    ''' </summary>
    Private UpdateContainerOperationCompleted As System.Threading.SendOrPostCallback
    
    ''' <summary>
    ''' Completion delegate for CreateContainerSSOAsync.
    ''' </summary>
    Private CreateContainerSSOOperationCompleted As System.Threading.SendOrPostCallback
    
    ''' <summary>
    ''' Completion delegate for CreateContainerAsync.
    ''' </summary>
    Private CreateContainerOperationCompleted As System.Threading.SendOrPostCallback
    
    ''' <summary>
    ''' Completion delegate for EchoStringAsync.
    ''' </summary>
    Private EchoStringOperationCompleted As System.Threading.SendOrPostCallback
    
    ''' <summary>
    ''' Completion delegate for SearchAsync. The ticket form SearchSSO uses the next field, so the
    ''' two raise different events.
    ''' </summary>
    Private SearchOperationCompleted As System.Threading.SendOrPostCallback
    
    ''' <summary>
    ''' Completion delegate for SearchSSOAsync.
    ''' </summary>
    Private SearchSSOOperationCompleted As System.Threading.SendOrPostCallback
    
    ''' <summary>
    ''' Completion delegate for GetSupplierListAsync. That call sends no arguments, so only
    ''' userState tells its pending calls apart.
    ''' </summary>
    Private GetSupplierListOperationCompleted As System.Threading.SendOrPostCallback
    
    ''' <summary>
    ''' Completion delegate for UpdateContainerAmountAsync.
    ''' </summary>
    Private UpdateContainerAmountOperationCompleted As System.Threading.SendOrPostCallback
    
    ''' <summary>
    ''' Completion delegate for UpdateContainerAmountSSOAsync.
    ''' </summary>
    Private UpdateContainerAmountSSOOperationCompleted As System.Threading.SendOrPostCallback
    
    ''' <summary>
    ''' Completion delegate for GetContDataFromBarcodeAsync.
    ''' </summary>
    Private GetContDataFromBarcodeOperationCompleted As System.Threading.SendOrPostCallback
    
    ''' <summary>
    ''' Completion delegate for GetContDataFromBarcodeSSOAsync.
    ''' </summary>
    Private GetContDataFromBarcodeSSOOperationCompleted As System.Threading.SendOrPostCallback
    
    ''' <summary>
    ''' Completion delegate for GetContDataFromBarcodeProcAsync, whose result is a String array
    ''' instead of a single string.
    ''' </summary>
    Private GetContDataFromBarcodeProcOperationCompleted As System.Threading.SendOrPostCallback
    
    ''' <summary>
    ''' Completion delegate for HelloWorldAsync.
    ''' </summary>
    Private HelloWorldOperationCompleted As System.Threading.SendOrPostCallback
    
    ''' <summary>
    ''' Every call reads Url when it starts, so assigning a different Url on an instance before
    ''' calling redirects it.
    ''' </summary>
    Public Sub New()
        ' VB requires the base constructor call to be the first statement. The protocol's own
        ' defaults are therefore in place before the next line assigns Url.
        MyBase.New
        ' This fixed address is only the default each new instance starts with.
        Me.Url = "http://inventory-server.example/cowswebservicenet2/cowswebservice.asmx"
    End Sub
    
    ''' <summary>
    ''' One event per operation, raised only for calls started through the matching ...Async
    ''' method, never for synchronous or Begin/End calls.
    ''' </summary>
    Public Event RegTempCompleted As RegTempCompletedEventHandler
    
    ''' <summary>
    ''' Raised from OnRegPermOperationCompleted with RegPermCompletedEventArgs. A handler attached
    ''' after a call has completed never sees that call.
    ''' </summary>
    Public Event RegPermCompleted As RegPermCompletedEventHandler
    
    ''' <summary>
    ''' Raised from OnStructureSearchOperationCompleted. A failed search still raises it, so a
    ''' handler should check Error before using the results.
    ''' </summary>
    Public Event StructureSearchCompleted As StructureSearchCompletedEventHandler
    
    ''' <summary>
    ''' Raised from OnSQLQuestOperationCompleted on the synchronization context that was current
    ''' when SQLQuestAsync was called.
    ''' </summary>
    Public Event SQLQuestCompleted As SQLQuestCompletedEventHandler
    
    ''' <summary>
    ''' Raised from OnRegTempURLOperationCompleted. Its args carry UserState, so a handler can match
    ''' replies when several calls overlap.
    ''' </summary>
    Public Event RegTempURLCompleted As RegTempURLCompletedEventHandler
    
    ''' <summary>
    ''' Raised from OnRegDetailURLOperationCompleted with RegDetailURLCompletedEventArgs built from
    ''' the call's results.
    ''' </summary>
    Public Event RegDetailURLCompleted As RegDetailURLCompletedEventHandler
    
    ''' <summary>
    ''' Raised from OnRegEditURLOperationCompleted with RegEditURLCompletedEventArgs built from the
    ''' call's results.
    ''' </summary>
    Public Event RegEditURLCompleted As RegEditURLCompletedEventHandler
    
    ''' <summary>
    ''' Raised from OnUpdateBatchOperationCompleted. Cancelled is True when the call was stopped
    ''' through CancelAsync with its userState.
    ''' </summary>
    Public Event UpdateBatchCompleted As UpdateBatchCompletedEventHandler
    
    ''' <summary>
    ''' Raised from OnCreateBatchOperationCompleted with CreateBatchCompletedEventArgs.
    ''' </summary>
    Public Event CreateBatchCompleted As CreateBatchCompletedEventHandler
    
    ''' <summary>
    ''' Raised from OnGetPermanentRegBatchFromTempIDAsStringArrayOperationCompleted. Its args wrap
    ''' the raw results array, whose first element is the String array or Nothing.
    ''' </summary>
    Public Event GetPermanentRegBatchFromTempIDAsStringArrayCompleted As GetPermanentRegBatchFromTempIDAsStringArrayCompletedEventHandler
    
    ''' <summary>
    ''' Handlers of this event learn only whether the call succeeded or was cancelled. To get a
    ''' value back, use the AsStringArray form and its event.
    ''' </summary>
    Public Event GetPermanentRegBatchFromTempIDCompleted As GetPermanentRegBatchFromTempIDCompletedEventHandler
    
    ''' <summary>
    ''' Raised from OnTestMethodOperationCompleted with TestMethodCompletedEventArgs.
    ''' </summary>
    Public Event TestMethodCompleted As TestMethodCompletedEventHandler
    
    ''' <summary>
    ''' Raised from OnCheckStructureAsStringArrayOperationCompleted with
    ''' CheckStructureAsStringArrayCompletedEventArgs.
    ''' </summary>
    Public Event CheckStructureAsStringArrayCompleted As CheckStructureAsStringArrayCompletedEventHandler
    
    ''' <summary>
    ''' Raised from OnCheckStructureOperationCompleted. The results array arrives in the same order
    ''' the synchronous CheckStructure reads it: registration number, batch number, found flag.
    ''' </summary>
    Public Event CheckStructureCompleted As CheckStructureCompletedEventHandler
    
    ''' <summary>
    ''' Raised from OnFetchContainerIDViaBarcodeSSOOperationCompleted for calls started with a
    ''' Ticket.
    ''' </summary>
    Public Event FetchContainerIDViaBarcodeSSOCompleted As FetchContainerIDViaBarcodeSSOCompletedEventHandler
    
    ''' <summary>
    ''' Raised from OnFetchContainerIDViaBarcodeOperationCompleted for calls started with a user
    ''' name and password.
    ''' </summary>
    Public Event FetchContainerIDViaBarcodeCompleted As FetchContainerIDViaBarcodeCompletedEventHandler
    
    ''' <summary>
    ''' Raised from OnRegisterInvCompoundOperationCompleted. The handler's args wrap the results
    ''' array as returned, without the CType to Integer that RegisterInvCompound applies.
    ''' </summary>
    Public Event RegisterInvCompoundCompleted As RegisterInvCompoundCompletedEventHandler
    
    ''' <summary>
    ''' Raised from OnResolveInvCompoundOperationCompleted. The caller's own variables are never
    ''' updated on this path, because the Async form takes the in/out values ByVal.
    ''' </summary>
    Public Event ResolveInvCompoundCompleted As ResolveInvCompoundCompletedEventHandler
    
    ''' <summary>
    ''' Raised from OnInsertInvCompoundOperationCompleted with InsertInvCompoundCompletedEventArgs.
    ''' </summary>
    Public Event InsertInvCompoundCompleted As InsertInvCompoundCompletedEventHandler
    
    ''' <summary>
    ''' Raised from OnUpdateContainerSSOOperationCompleted with
    ''' UpdateContainerSSOCompletedEventArgs.
    ''' </summary>
    Public Event UpdateContainerSSOCompleted As UpdateContainerSSOCompletedEventHandler
    
    ''' <summary>
    ''' Raised from OnUpdateContainerOperationCompleted with UpdateContainerCompletedEventArgs.
    ''' </summary>
    Public Event UpdateContainerCompleted As UpdateContainerCompletedEventHandler
    
    ''' <summary>
    ''' Raised from OnCreateContainerSSOOperationCompleted with
    ''' CreateContainerSSOCompletedEventArgs.
    ''' </summary>
    Public Event CreateContainerSSOCompleted As CreateContainerSSOCompletedEventHandler
    
    ''' <summary>
    ''' Raised from OnCreateContainerOperationCompleted with CreateContainerCompletedEventArgs.
    ''' </summary>
    Public Event CreateContainerCompleted As CreateContainerCompletedEventHandler
    
    ''' <summary>
    ''' Raised from OnEchoStringOperationCompleted with EchoStringCompletedEventArgs.
    ''' </summary>
    Public Event EchoStringCompleted As EchoStringCompletedEventHandler
    
    ''' <summary>
    ''' Raised only for SearchAsync calls. SearchSSOAsync reports through SearchSSOCompleted, so a
    ''' handler on one event misses the other form.
    ''' </summary>
    Public Event SearchCompleted As SearchCompletedEventHandler
    
    ''' <summary>
    ''' Raised from OnSearchSSOOperationCompleted with SearchSSOCompletedEventArgs.
    ''' </summary>
    Public Event SearchSSOCompleted As SearchSSOCompletedEventHandler
    
    ''' <summary>
    ''' Raised from OnGetSupplierListOperationCompleted. With no arguments in the request, UserState
    ''' is the only per-call data in its args besides the outcome.
    ''' </summary>
    Public Event GetSupplierListCompleted As GetSupplierListCompletedEventHandler
    
    ''' <summary>
    ''' Raised from OnUpdateContainerAmountOperationCompleted with
    ''' UpdateContainerAmountCompletedEventArgs.
    ''' </summary>
    Public Event UpdateContainerAmountCompleted As UpdateContainerAmountCompletedEventHandler
    
    ''' <summary>
    ''' Raised from OnUpdateContainerAmountSSOOperationCompleted with
    ''' UpdateContainerAmountSSOCompletedEventArgs.
    ''' </summary>
    Public Event UpdateContainerAmountSSOCompleted As UpdateContainerAmountSSOCompletedEventHandler
    
    ''' <summary>
    ''' Raised from OnGetContDataFromBarcodeOperationCompleted with
    ''' GetContDataFromBarcodeCompletedEventArgs.
    ''' </summary>
    Public Event GetContDataFromBarcodeCompleted As GetContDataFromBarcodeCompletedEventHandler
    
    ''' <summary>
    ''' Raised from OnGetContDataFromBarcodeSSOOperationCompleted with
    ''' GetContDataFromBarcodeSSOCompletedEventArgs.
    ''' </summary>
    Public Event GetContDataFromBarcodeSSOCompleted As GetContDataFromBarcodeSSOCompletedEventHandler
    
    ''' <summary>
    ''' Raised from OnGetContDataFromBarcodeProcOperationCompleted. Its args wrap a results array
    ''' whose first element is a String array or Nothing.
    ''' </summary>
    Public Event GetContDataFromBarcodeProcCompleted As GetContDataFromBarcodeProcCompletedEventHandler
    
    ''' <summary>
    ''' Raised from OnHelloWorldOperationCompleted with HelloWorldCompletedEventArgs.
    ''' </summary>
    Public Event HelloWorldCompleted As HelloWorldCompletedEventHandler
    
    ''' <summary>
    ''' In RPC style, each parameter name becomes the element name on the wire, so renaming a
    ''' parameter changes the request the service receives. The action string is sent as the
    ''' SOAPAction header.
    ''' </summary>
    <System.Web.Services.Protocols.SoapRpcMethodAttribute("http://lanvetec.com/COWSWebservice/action/COWSWebServiceMethods.RegTemp", RequestNamespace:="http://lanvetec.com/COWSWebservice/message/", ResponseNamespace:="http://lanvetec.com/COWSWebservice/message/")>  _
    Public Function RegTemp(ByVal serverName As String, ByVal userName As String, ByVal password As String, ByVal molStr As String, ByVal keyword As String, ByVal fieldValues As String) As <System.Xml.Serialization.SoapElementAttribute("Result")> String
        ' Invoke looks up this method's SOAP metadata by the name string, so the string must
        ' equal the method's own name. The array must follow the parameter order, because
        ' values are matched to parameters by position.
        Dim results() As Object = Me.Invoke("RegTemp", New Object() {serverName, userName, password, molStr, keyword, fieldValues})
        ' results(0) holds the Result element. A nil Result comes back as Nothing rather than
        ' an error.
        Return CType(results(0),String)
    End Function
    
    ''' <summary>
    ''' The returned IAsyncResult must go to EndRegTemp. Errors in the reply surface in the End
    ''' call, not here.
    ''' </summary>
    Public Function BeginRegTemp(ByVal serverName As String, ByVal userName As String, ByVal password As String, ByVal molStr As String, ByVal keyword As String, ByVal fieldValues As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        ' Uses the same name and argument array as RegTemp, so the two must change together. If
        ' callback is not Nothing, it runs when the reply is ready and should call EndRegTemp
        ' there. asyncState returns as the IAsyncResult's AsyncState and is never sent to the
        ' service.
        Return Me.BeginInvoke("RegTemp", New Object() {serverName, userName, password, molStr, keyword, fieldValues}, callback, asyncState)
    End Function
    
    ''' <summary>
    ''' Blocks until the reply arrives if it has not already, then throws any SOAP fault or
    ''' transport error the call met.
    ''' </summary>
    Public Function EndRegTemp(ByVal asyncResult As System.IAsyncResult) As String
        ' EndInvoke returns the same results layout as Invoke, so the index here must agree
        ' with the synchronous method.
        Dim results() As Object = Me.EndInvoke(asyncResult)
        ' Uses the same cast as RegTemp, so switching between the synchronous and Begin/End forms
        ' gives the same String for the same reply.
        Return CType(results(0),String)
    End Function
    
    ''' <summary>
    ''' Passes Nothing as userState. Calls started this way cannot be told apart in the event or
    ''' picked out by CancelAsync.
    ''' </summary>
    Public Overloads Sub RegTempAsync(ByVal serverName As String, ByVal userName As String, ByVal password As String, ByVal molStr As String, ByVal keyword As String, ByVal fieldValues As String)
        ' Forwarding gives both overloads one InvokeAsync path and one cached callback.
        Me.RegTempAsync(serverName, userName, password, molStr, keyword, fieldValues, Nothing)
    End Sub
    
    ''' <summary>
    ''' userState comes back unchanged in the completion args. A distinct object per call is
    ''' what lets a handler match replies to requests.
    ''' </summary>
    Public Overloads Sub RegTempAsync(ByVal serverName As String, ByVal userName As String, ByVal password As String, ByVal molStr As String, ByVal keyword As String, ByVal fieldValues As String, ByVal userState As Object)
        ' The delegate is created on first use and kept in the field, so repeated RegTempAsync
        ' calls share one callback instead of allocating a new one each time.
        If (Me.RegTempOperationCompleted Is Nothing) Then
            ' AddressOf binds the delegate to this instance. The completion therefore runs against
            ' the proxy that started the call and raises that proxy's event.
            Me.RegTempOperationCompleted = AddressOf Me.OnRegTempOperationCompleted
        End If
        ' InvokeAsync returns at once. The completion is posted through the synchronization
        ' context current at this call, so starting from the Windows Forms UI thread raises
        ' RegTempCompleted on that thread.
        Me.InvokeAsync("RegTemp", New Object() {serverName, userName, password, molStr, keyword, fieldValues}, Me.RegTempOperationCompleted, userState)
    End Sub
    
    ''' <summary>
    ''' This runs on the context captured when RegTempAsync was called. arg is the
    ''' InvokeCompletedEventArgs the base class built for this call, so the cast holds.
    ''' </summary>
    Private Sub OnRegTempOperationCompleted(ByVal arg As Object)
        ' RegTempCompletedEvent is the delegate field VB creates behind the RegTempCompleted
        ' event. When no handler is attached at completion time, the outcome, including any
        ' error, is dropped without notice.
        If (Not (Me.RegTempCompletedEvent) Is Nothing) Then
            ' The four fields below are copied into RegTempCompletedEventArgs, so the handler
            ' receives the argument type its delegate declares.
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' Results, Error, Cancelled and UserState are passed on unchanged. A failed call
            ' still raises the event, with Error set instead of throwing.
            RaiseEvent RegTempCompleted(Me, New RegTempCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' RegPerm takes the same six arguments in the same order as RegTemp; only the operation
    ''' name and action differ.
    ''' </summary>
    <System.Web.Services.Protocols.SoapRpcMethodAttribute("http://lanvetec.com/COWSWebservice/action/COWSWebServiceMethods.RegPerm", RequestNamespace:="http://lanvetec.com/COWSWebservice/message/", ResponseNamespace:="http://lanvetec.com/COWSWebservice/message/")>  _
    Public Function RegPerm(ByVal serverName As String, ByVal userName As String, ByVal password As String, ByVal molStr As String, ByVal keyword As String, ByVal fieldValues As String) As <System.Xml.Serialization.SoapElementAttribute("Result")> String
        ' The name string and argument order must match this method, as for every Invoke call.
        Dim results() As Object = Me.Invoke("RegPerm", New Object() {serverName, userName, password, molStr, keyword, fieldValues})
        ' The reply has the same shape as RegTemp's: one Result string at index 0.
        Return CType(results(0),String)
    End Function
    
    ''' <summary>
    ''' Begin form of RegPerm. Pass the IAsyncResult it returns to EndRegPerm.
    ''' </summary>
    Public Function BeginRegPerm(ByVal serverName As String, ByVal userName As String, ByVal password As String, ByVal molStr As String, ByVal keyword As String, ByVal fieldValues As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        ' This array must keep the same order as RegPerm's, or the asynchronous path sends
        ' different values from the synchronous one.
        Return Me.BeginInvoke("RegPerm", New Object() {serverName, userName, password, molStr, keyword, fieldValues}, callback, asyncState)
    End Function
    
    Public Function EndRegPerm(ByVal asyncResult As System.IAsyncResult) As String
        ' EndInvoke rethrows a SOAP fault or transport error here, so the next line runs only for
        ' a successful reply.
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0),String)
    End Function
    
    Public Overloads Sub RegPermAsync(ByVal serverName As String, ByVal userName As String, ByVal password As String, ByVal molStr As String, ByVal keyword As String, ByVal fieldValues As String)
        ' Passes Nothing as userState, like the short form of RegTempAsync.
        Me.RegPermAsync(serverName, userName, password, molStr, keyword, fieldValues, Nothing)
    End Sub
    
    ''' <summary>
    ''' Shares the lazily created callback pattern. The callback field must be assigned before
    ''' InvokeAsync reads it.
    ''' </summary>
    Public Overloads Sub RegPermAsync(ByVal serverName As String, ByVal userName As String, ByVal password As String, ByVal molStr As String, ByVal keyword As String, ByVal fieldValues As String, ByVal userState As Object)
        ' The first call assigns the field. Later calls find it set and reuse the same delegate.
        If (Me.RegPermOperationCompleted Is Nothing) Then
            Me.RegPermOperationCompleted = AddressOf Me.OnRegPermOperationCompleted
        End If
        ' Returns at once. The outcome is reported later by RegPermCompleted through
        ' OnRegPermOperationCompleted.
        Me.InvokeAsync("RegPerm", New Object() {serverName, userName, password, molStr, keyword, fieldValues}, Me.RegPermOperationCompleted, userState)
    End Sub
    
    ''' <summary>
    ''' Dropped silently when RegPermCompleted has no handler at completion.
    ''' </summary>
    Private Sub OnRegPermOperationCompleted(ByVal arg As Object)
        If (Not (Me.RegPermCompletedEvent) Is Nothing) Then
            ' arg is the object the base class passes to the delegate assigned in RegPermAsync.
            ' Casting it gives access to Results, Error, Cancelled and UserState.
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' Error and Cancelled are forwarded as they are, so a handler that reads the result
            ' must check them first.
            RaiseEvent RegPermCompleted(Me, New RegPermCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' This operation has ten parameters in a fixed order. Both Booleans are serialized as
    ''' Boolean values, not strings, so swapping them with the neighbouring strings breaks the
    ''' request.
    ''' </summary>
    <System.Web.Services.Protocols.SoapRpcMethodAttribute("http://lanvetec.com/COWSWebservice/action/COWSWebServiceMethods.StructureSearch", RequestNamespace:="http://lanvetec.com/COWSWebservice/message/", ResponseNamespace:="http://lanvetec.com/COWSWebservice/message/")>  _
    Public Function StructureSearch(ByVal serverName As String, ByVal userName As String, ByVal password As String, ByVal molStr As String, ByVal searchType As String, ByVal returnFields As String, ByVal returnStructure As Boolean, ByVal returnFormat As String, ByVal returnEmbedded As Boolean, ByVal additionalCriteria As String) As <System.Xml.Serialization.SoapElementAttribute("Result")> String
        ' The array order must match the parameter list exactly, including returnStructure at
        ' position 7 and returnEmbedded at position 9.
        Dim results() As Object = Me.Invoke("StructureSearch", New Object() {serverName, userName, password, molStr, searchType, returnFields, returnStructure, returnFormat, returnEmbedded, additionalCriteria})
        ' Only one value comes back, whatever returnFields, returnStructure and returnEmbedded ask
        ' for. Everything requested arrives inside this one String.
        Return CType(results(0),String)
    End Function
    
    ''' <summary>
    ''' callback and asyncState follow the ten search arguments. Neither becomes part of the
    ''' request.
    ''' </summary>
    Public Function BeginStructureSearch(ByVal serverName As String, ByVal userName As String, ByVal password As String, ByVal molStr As String, ByVal searchType As String, ByVal returnFields As String, ByVal returnStructure As Boolean, ByVal returnFormat As String, ByVal returnEmbedded As Boolean, ByVal additionalCriteria As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        ' The Booleans are boxed into the Object array. For example, returnStructure True sits at
        ' index 6 and returnEmbedded False at index 8 of the ten-element array.
        Return Me.BeginInvoke("StructureSearch", New Object() {serverName, userName, password, molStr, searchType, returnFields, returnStructure, returnFormat, returnEmbedded, additionalCriteria}, callback, asyncState)
    End Function
    
    Public Function EndStructureSearch(ByVal asyncResult As System.IAsyncResult) As String
        ' Blocks until the search reply arrives if it has not yet come, then throws any fault
        ' before the cast below.
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0),String)
    End Function
    
    Public Overloads Sub StructureSearchAsync(ByVal serverName As String, ByVal userName As String, ByVal password As String, ByVal molStr As String, ByVal searchType As String, ByVal returnFields As String, ByVal returnStructure As Boolean, ByVal returnFormat As String, ByVal returnEmbedded As Boolean, ByVal additionalCriteria As String)
        ' Passing Nothing as the eleventh argument selects the userState overload.
        Me.StructureSearchAsync(serverName, userName, password, molStr, searchType, returnFields, returnStructure, returnFormat, returnEmbedded, additionalCriteria, Nothing)
    End Sub
    
    ''' <summary>
    ''' This form carries the same ten values in the same order, plus userState.
    ''' </summary>
    Public Overloads Sub StructureSearchAsync(ByVal serverName As String, ByVal userName As String, ByVal password As String, ByVal molStr As String, ByVal searchType As String, ByVal returnFields As String, ByVal returnStructure As Boolean, ByVal returnFormat As String, ByVal returnEmbedded As Boolean, ByVal additionalCriteria As String, ByVal userState As Object)
        If (Me.StructureSearchOperationCompleted Is Nothing) Then
            ' Assigned once per instance. Every later StructureSearchAsync call passes the same
            ' delegate.
            Me.StructureSearchOperationCompleted = AddressOf Me.OnStructureSearchOperationCompleted
        End If
        ' Each call builds a fresh ten-element array, so changing the caller's variables after
        ' StructureSearchAsync returns does not alter the request already started.
        Me.InvokeAsync("StructureSearch", New Object() {serverName, userName, password, molStr, searchType, returnFields, returnStructure, returnFormat, returnEmbedded, additionalCriteria}, Me.StructureSearchOperationCompleted, userState)
    End Sub
    
    ''' <summary>
    ''' The search result arrives inside the results array given to
    ''' StructureSearchCompletedEventArgs.
    ''' </summary>
    Private Sub OnStructureSearchOperationCompleted(ByVal arg As Object)
        If (Not (Me.StructureSearchCompletedEvent) Is Nothing) Then
            ' The cast holds because InvokeAsync passes its own InvokeCompletedEventArgs to this
            ' delegate.
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent StructureSearchCompleted(Me, New StructureSearchCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' The sql text is sent as given, with no change on this side. The reply is a single
    ''' string.
    ''' </summary>
    <System.Web.Services.Protocols.SoapRpcMethodAttribute("http://lanvetec.com/COWSWebservice/action/COWSWebServiceMethods.SQLQuest", RequestNamespace:="http://lanvetec.com/COWSWebservice/message/", ResponseNamespace:="http://lanvetec.com/COWSWebservice/message/")>  _
    Public Function SQLQuest(ByVal serverName As String, ByVal userName As String, ByVal password As String, ByVal sql As String) As <System.Xml.Serialization.SoapElementAttribute("Result")> String
        ' Four arguments: server, user, password, then the query text.
        Dim results() As Object = Me.Invoke("SQLQuest", New Object() {serverName, userName, password, sql})
        ' The reply text is returned unchanged. Whatever layout it has is left to the caller to
        ' parse.
        Return CType(results(0),String)
    End Function
    
    ''' <summary>
    ''' Same four arguments as SQLQuest, followed by the callback and its state. The IAsyncResult
    ''' goes to EndSQLQuest.
    ''' </summary>
    Public Function BeginSQLQuest(ByVal serverName As String, ByVal userName As String, ByVal password As String, ByVal sql As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        ' A SOAP fault is not thrown here even when the service rejects the query. It appears when
        ' EndSQLQuest is called.
        Return Me.BeginInvoke("SQLQuest", New Object() {serverName, userName, password, sql}, callback, asyncState)
    End Function
    
    Public Function EndSQLQuest(ByVal asyncResult As System.IAsyncResult) As String
        ' Any fault the service returned for the query is thrown from this line.
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0),String)
    End Function
    
    Public Overloads Sub SQLQuestAsync(ByVal serverName As String, ByVal userName As String, ByVal password As String, ByVal sql As String)
        ' Short form with Nothing as userState. Two such calls in flight at once raise
        ' indistinguishable events.
        Me.SQLQuestAsync(serverName, userName, password, sql, Nothing)
    End Sub
    
    Public Overloads Sub SQLQuestAsync(ByVal serverName As String, ByVal userName As String, ByVal password As String, ByVal sql As String, ByVal userState As Object)
        ' Same lazy assignment as the other operations, so OnSQLQuestOperationCompleted is bound
        ' only once.
        If (Me.SQLQuestOperationCompleted Is Nothing) Then
            Me.SQLQuestOperationCompleted = AddressOf Me.OnSQLQuestOperationCompleted
        End If
        ' The query text goes out as the fourth argument, after the three connection values.
        Me.InvokeAsync("SQLQuest", New Object() {serverName, userName, password, sql}, Me.SQLQuestOperationCompleted, userState)
    End Sub
    
    ''' <summary>
    ''' When no SQLQuestCompleted handler is attached, the query's outcome is not reported.
    ''' </summary>
    Private Sub OnSQLQuestOperationCompleted(ByVal arg As Object)
        If (Not (Me.SQLQuestCompletedEvent) Is Nothing) Then
            ' The cast relies on the base class passing an InvokeCompletedEventArgs to the
            ' delegate.
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' The reply, any error and the cancel flag reach the handler together. Nothing is
            ' thrown on this path.
            RaiseEvent SQLQuestCompleted(Me, New SQLQuestCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' This takes only connection credentials and no record key.
    ''' </summary>
    <System.Web.Services.Protocols.SoapRpcMethodAttribute("http://lanvetec.com/COWSWebservice/action/COWSWebServiceMethods.RegTempURL", RequestNamespace:="http://lanvetec.com/COWSWebservice/message/", ResponseNamespace:="http://lanvetec.com/COWSWebservice/message/")>  _
    Public Function RegTempURL(ByVal serverName As String, ByVal userName As String, ByVal password As String) As <System.Xml.Serialization.SoapElementAttribute("Result")> String
        ' Three arguments in server, user, password order.
        Dim results() As Object = Me.Invoke("RegTempURL", New Object() {serverName, userName, password})
        ' The reply is returned as a String without any check that it is a well-formed address.
        Return CType(results(0),String)
    End Function
    
    Public Function BeginRegTempURL(ByVal serverName As String, ByVal userName As String, ByVal password As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        ' Three-element array, the same as RegTempURL's. The result is read by EndRegTempURL.
        Return Me.BeginInvoke("RegTempURL", New Object() {serverName, userName, password}, callback, asyncState)
    End Function
    
    Public Function EndRegTempURL(ByVal asyncResult As System.IAsyncResult) As String
        ' Rethrows any fault from the call, then reads the single Result.
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0),String)
    End Function
    
    Public Overloads Sub RegTempURLAsync(ByVal serverName As String, ByVal userName As String, ByVal password As String)
        ' Short form with Nothing as userState.
        Me.RegTempURLAsync(serverName, userName, password, Nothing)
    End Sub
    
    Public Overloads Sub RegTempURLAsync(ByVal serverName As String, ByVal userName As String, ByVal password As String, ByVal userState As Object)
        ' The first RegTempURLAsync call on an instance creates the delegate; later calls skip
        ' this step.
        If (Me.RegTempURLOperationCompleted Is Nothing) Then
            Me.RegTempURLOperationCompleted = AddressOf Me.OnRegTempURLOperationCompleted
        End If
        ' Starts the request and returns. RegTempURLCompleted reports the outcome.
        Me.InvokeAsync("RegTempURL", New Object() {serverName, userName, password}, Me.RegTempURLOperationCompleted, userState)
    End Sub
    
    Private Sub OnRegTempURLOperationCompleted(ByVal arg As Object)
        If (Not (Me.RegTempURLCompletedEvent) Is Nothing) Then
            ' Converts the base class's completion object so its fields can be rewrapped for the
            ' event.
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent RegTempURLCompleted(Me, New RegTempURLCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' regNumber is sent as text; nothing here checks its format.
    ''' </summary>
    <System.Web.Services.Protocols.SoapRpcMethodAttribute("http://lanvetec.com/COWSWebservice/action/COWSWebServiceMethods.RegDetailURL", RequestNamespace:="http://lanvetec.com/COWSWebservice/message/", ResponseNamespace:="http://lanvetec.com/COWSWebservice/message/")>  _
    Public Function RegDetailURL(ByVal serverName As String, ByVal userName As String, ByVal password As String, ByVal regNumber As String) As <System.Xml.Serialization.SoapElementAttribute("Result")> String
        ' Four arguments: the three connection values, then regNumber.
        Dim results() As Object = Me.Invoke("RegDetailURL", New Object() {serverName, userName, password, regNumber})
        ' Returns the Result string as is, or Nothing if the reply's Result was nil.
        Return CType(results(0),String)
    End Function
    
    ''' <summary>
    ''' Begin form of RegDetailURL. Pass its IAsyncResult to EndRegDetailURL.
    ''' </summary>
    Public Function BeginRegDetailURL(ByVal serverName As String, ByVal userName As String, ByVal password As String, ByVal regNumber As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("RegDetailURL", New Object() {serverName, userName, password, regNumber}, callback, asyncState)
    End Function
    
    Public Function EndRegDetailURL(ByVal asyncResult As System.IAsyncResult) As String
        ' Blocks until the reply is in, and throws if the call failed.
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0),String)
    End Function
    
    Public Overloads Sub RegDetailURLAsync(ByVal serverName As String, ByVal userName As String, ByVal password As String, ByVal regNumber As String)
        ' Short form with Nothing as userState.
        Me.RegDetailURLAsync(serverName, userName, password, regNumber, Nothing)
    End Sub
    
    Public Overloads Sub RegDetailURLAsync(ByVal serverName As String, ByVal userName As String, ByVal password As String, ByVal regNumber As String, ByVal userState As Object)
        ' Assigns the delegate only while the field is still Nothing.
        If (Me.RegDetailURLOperationCompleted Is Nothing) Then
            Me.RegDetailURLOperationCompleted = AddressOf Me.OnRegDetailURLOperationCompleted
        End If
        ' regNumber is queued at index 3 exactly as passed, with nothing checked on this side.
        Me.InvokeAsync("RegDetailURL", New Object() {serverName, userName, password, regNumber}, Me.RegDetailURLOperationCompleted, userState)
    End Sub
    
    Private Sub OnRegDetailURLOperationCompleted(ByVal arg As Object)
        If (Not (Me.RegDetailURLCompletedEvent) Is Nothing) Then
            ' Converts the completion object so its fields can be passed on unchanged.
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent RegDetailURLCompleted(Me, New RegDetailURLCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' tempID is a string here, while TestMethod's identifier is an Integer.
    ''' </summary>
    <System.Web.Services.Protocols.SoapRpcMethodAttribute("http://lanvetec.com/COWSWebservice/action/COWSWebServiceMethods.RegEditURL", RequestNamespace:="http://lanvetec.com/COWSWebservice/message/", ResponseNamespace:="http://lanvetec.com/COWSWebservice/message/")>  _
    Public Function RegEditURL(ByVal serverName As String, ByVal userName As String, ByVal password As String, ByVal tempID As String) As <System.Xml.Serialization.SoapElementAttribute("Result")> String
        ' tempID is sent as text at index 3, after the connection values.
        Dim results() As Object = Me.Invoke("RegEditURL", New Object() {serverName, userName, password, tempID})
        ' The single Result string, or Nothing when the reply's Result was nil.
        Return CType(results(0),String)
    End Function
    
    ''' <summary>
    ''' Begin form of RegEditURL, with the same four arguments.
    ''' </summary>
    Public Function BeginRegEditURL(ByVal serverName As String, ByVal userName As String, ByVal password As String, ByVal tempID As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("RegEditURL", New Object() {serverName, userName, password, tempID}, callback, asyncState)
    End Function
    
    Public Function EndRegEditURL(ByVal asyncResult As System.IAsyncResult) As String
        ' Rethrows any fault from the call before the Result is read.
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0),String)
    End Function
    
    Public Overloads Sub RegEditURLAsync(ByVal serverName As String, ByVal userName As String, ByVal password As String, ByVal tempID As String)
        ' Short form with Nothing as userState.
        Me.RegEditURLAsync(serverName, userName, password, tempID, Nothing)
    End Sub
    
    Public Overloads Sub RegEditURLAsync(ByVal serverName As String, ByVal userName As String, ByVal password As String, ByVal tempID As String, ByVal userState As Object)
        ' Lazy creation of the completion delegate, the same as every Async method in this class.
        If (Me.RegEditURLOperationCompleted Is Nothing) Then
            Me.RegEditURLOperationCompleted = AddressOf Me.OnRegEditURLOperationCompleted
        End If
        ' Starts the request and returns. The outcome comes through RegEditURLCompleted.
        Me.InvokeAsync("RegEditURL", New Object() {serverName, userName, password, tempID}, Me.RegEditURLOperationCompleted, userState)
    End Sub
    
    Private Sub OnRegEditURLOperationCompleted(ByVal arg As Object)
        If (Not (Me.RegEditURLCompletedEvent) Is Nothing) Then
            ' Converts the completion object so its fields can be rewrapped in
            ' RegEditURLCompletedEventArgs.
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent RegEditURLCompleted(Me, New RegEditURLCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' These parameter names start with capitals, unlike most operations. As wire element names
    ''' they must keep exactly this casing.
    ''' </summary>
    <System.Web.Services.Protocols.SoapRpcMethodAttribute("http://lanvetec.com/COWSWebservice/action/COWSWebServiceMethods.UpdateBatch", RequestNamespace:="http://lanvetec.com/COWSWebservice/message/", ResponseNamespace:="http://lanvetec.com/COWSWebservice/message/")>  _
    Public Function UpdateBatch(ByVal UserName As String, ByVal Password As String, ByVal BatchNumber As String, ByVal RegistrationNumber As String, ByVal fieldValues As String) As <System.Xml.Serialization.SoapElementAttribute("Result")> String
        ' Order: user, password, batch, registration, field values. Batch comes before
        ' registration here.
        Dim results() As Object = Me.Invoke("UpdateBatch", New Object() {UserName, Password, BatchNumber, RegistrationNumber, fieldValues})
        ' The Result string the service returns for the update, passed back unchanged.
        Return CType(results(0),String)
    End Function
    
    ''' <summary>
    ''' Uses the capitalized parameter names of UpdateBatch in the same five-value order, followed
    ''' by the callback and its state.
    ''' </summary>
    Public Function BeginUpdateBatch(ByVal UserName As String, ByVal Password As String, ByVal BatchNumber As String, ByVal RegistrationNumber As String, ByVal fieldValues As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        ' The array order, batch before registration, must match UpdateBatch or the two values are
        ' swapped on the wire.
        Return Me.BeginInvoke("UpdateBatch", New Object() {UserName, Password, BatchNumber, RegistrationNumber, fieldValues}, callback, asyncState)
    End Function
    
    Public Function EndUpdateBatch(ByVal asyncResult As System.IAsyncResult) As String
        ' Throws any fault from the update before the Result is read.
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0),String)
    End Function
    
    Public Overloads Sub UpdateBatchAsync(ByVal UserName As String, ByVal Password As String, ByVal BatchNumber As String, ByVal RegistrationNumber As String, ByVal fieldValues As String)
        ' Short form with Nothing as userState.
        Me.UpdateBatchAsync(UserName, Password, BatchNumber, RegistrationNumber, fieldValues, Nothing)
    End Sub
    
    Public Overloads Sub UpdateBatchAsync(ByVal UserName As String, ByVal Password As String, ByVal BatchNumber As String, ByVal RegistrationNumber As String, ByVal fieldValues As String, ByVal userState As Object)
        ' The delegate is created on first use and shared by later UpdateBatchAsync calls.
        If (Me.UpdateBatchOperationCompleted Is Nothing) Then
            Me.UpdateBatchOperationCompleted = AddressOf Me.OnUpdateBatchOperationCompleted
        End If
        ' The five values are queued in UpdateBatch's order, with batch number before registration
        ' number.
        Me.InvokeAsync("UpdateBatch", New Object() {UserName, Password, BatchNumber, RegistrationNumber, fieldValues}, Me.UpdateBatchOperationCompleted, userState)
    End Sub
    
    Private Sub OnUpdateBatchOperationCompleted(ByVal arg As Object)
        If (Not (Me.UpdateBatchCompletedEvent) Is Nothing) Then
            ' Converts the completion object so its fields can be passed on.
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent UpdateBatchCompleted(Me, New UpdateBatchCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' Registration comes before field values, and this operation takes no batch number.
    ''' </summary>
    <System.Web.Services.Protocols.SoapRpcMethodAttribute("http://lanvetec.com/COWSWebservice/action/COWSWebServiceMethods.CreateBatch", RequestNamespace:="http://lanvetec.com/COWSWebservice/message/", ResponseNamespace:="http://lanvetec.com/COWSWebservice/message/")>  _
    Public Function CreateBatch(ByVal userName As String, ByVal password As String, ByVal registrationNumber As String, ByVal fieldValues As String) As <System.Xml.Serialization.SoapElementAttribute("Result")> String
        ' Four arguments; the call creates and does not update, so repeating it is not a no-op
        ' on this side.
        Dim results() As Object = Me.Invoke("CreateBatch", New Object() {userName, password, registrationNumber, fieldValues})
        ' Returns the service's Result string for the new batch, or Nothing if the reply's Result
        ' was nil.
        Return CType(results(0),String)
    End Function
    
    ''' <summary>
    ''' Begin form of CreateBatch. Each call creates a separate request, so starting it twice sends
    ''' two creates.
    ''' </summary>
    Public Function BeginCreateBatch(ByVal userName As String, ByVal password As String, ByVal registrationNumber As String, ByVal fieldValues As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        ' Four-element array in userName, password, registrationNumber, fieldValues order.
        Return Me.BeginInvoke("CreateBatch", New Object() {userName, password, registrationNumber, fieldValues}, callback, asyncState)
    End Function
    
    Public Function EndCreateBatch(ByVal asyncResult As System.IAsyncResult) As String
        ' Throws any fault from the create before the Result is read.
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0),String)
    End Function
    
    Public Overloads Sub CreateBatchAsync(ByVal userName As String, ByVal password As String, ByVal registrationNumber As String, ByVal fieldValues As String)
        ' Short form with Nothing as userState.
        Me.CreateBatchAsync(userName, password, registrationNumber, fieldValues, Nothing)
    End Sub
    
    Public Overloads Sub CreateBatchAsync(ByVal userName As String, ByVal password As String, ByVal registrationNumber As String, ByVal fieldValues As String, ByVal userState As Object)
        ' Lazy creation of the completion delegate for CreateBatch.
        If (Me.CreateBatchOperationCompleted Is Nothing) Then
            Me.CreateBatchOperationCompleted = AddressOf Me.OnCreateBatchOperationCompleted
        End If
        ' Returns at once. A caller that retries before CreateBatchCompleted fires has two creates
        ' in flight.
        Me.InvokeAsync("CreateBatch", New Object() {userName, password, registrationNumber, fieldValues}, Me.CreateBatchOperationCompleted, userState)
    End Sub
    
    Private Sub OnCreateBatchOperationCompleted(ByVal arg As Object)
        If (Not (Me.CreateBatchCompletedEvent) Is Nothing) Then
            ' Converts the completion object so its fields can be rewrapped.
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent CreateBatchCompleted(Me, New CreateBatchCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' Returns an array where the other Get operation returns nothing. A nil Result yields
    ''' Nothing, not an empty array, so callers must test for Nothing before indexing.
    ''' </summary>
    <System.Web.Services.Protocols.SoapRpcMethodAttribute("http://lanvetec.com/COWSWebservice/action/COWSWebServiceMethods.GetPermanentRegBatchFromTempIDAsStringArray", RequestNamespace:="http://lanvetec.com/COWSWebservice/message/", ResponseNamespace:="http://lanvetec.com/COWSWebservice/message/")>  _
    Public Function GetPermanentRegBatchFromTempIDAsStringArray(ByVal UserName As String, ByVal Password As String, ByVal TempId As String) As <System.Xml.Serialization.SoapElementAttribute("Result")> String()
        ' Three arguments: user, password and the temp ID as text.
        Dim results() As Object = Me.Invoke("GetPermanentRegBatchFromTempIDAsStringArray", New Object() {UserName, Password, TempId})
        ' The cast requires results(0) to be a String array or Nothing. Any other element type
        ' throws InvalidCastException here.
        Return CType(results(0),String())
    End Function
    
    ''' <summary>
    ''' Begin for the array variant; EndGetPermanentRegBatchFromTempIDAsStringArray performs the
    ''' String array cast.
    ''' </summary>
    Public Function BeginGetPermanentRegBatchFromTempIDAsStringArray(ByVal UserName As String, ByVal Password As String, ByVal TempId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        ' Same three arguments as the synchronous array form.
        Return Me.BeginInvoke("GetPermanentRegBatchFromTempIDAsStringArray", New Object() {UserName, Password, TempId}, callback, asyncState)
    End Function
    
    ''' <summary>
    ''' Casts to String(); a nil Result gives Nothing.
    ''' </summary>
    Public Function EndGetPermanentRegBatchFromTempIDAsStringArray(ByVal asyncResult As System.IAsyncResult) As String()
        ' Throws any fault before the array cast.
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0),String())
    End Function
    
    Public Overloads Sub GetPermanentRegBatchFromTempIDAsStringArrayAsync(ByVal UserName As String, ByVal Password As String, ByVal TempId As String)
        ' Short form with Nothing as userState.
        Me.GetPermanentRegBatchFromTempIDAsStringArrayAsync(UserName, Password, TempId, Nothing)
    End Sub
    
    Public Overloads Sub GetPermanentRegBatchFromTempIDAsStringArrayAsync(ByVal UserName As String, ByVal Password As String, ByVal TempId As String, ByVal userState As Object)
        ' Lazy creation of the delegate for the array form. It is separate from the no-result
        ' form's delegate.
        If (Me.GetPermanentRegBatchFromTempIDAsStringArrayOperationCompleted Is Nothing) Then
            Me.GetPermanentRegBatchFromTempIDAsStringArrayOperationCompleted = AddressOf Me.OnGetPermanentRegBatchFromTempIDAsStringArrayOperationCompleted
        End If
        ' Starts the request and returns. GetPermanentRegBatchFromTempIDAsStringArrayCompleted
        ' reports the outcome.
        Me.InvokeAsync("GetPermanentRegBatchFromTempIDAsStringArray", New Object() {UserName, Password, TempId}, Me.GetPermanentRegBatchFromTempIDAsStringArrayOperationCompleted, userState)
    End Sub
    
    Private Sub OnGetPermanentRegBatchFromTempIDAsStringArrayOperationCompleted(ByVal arg As Object)
        If (Not (Me.GetPermanentRegBatchFromTempIDAsStringArrayCompletedEvent) Is Nothing) Then
            ' Converts the completion object so its results array can be handed to the event args.
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent GetPermanentRegBatchFromTempIDAsStringArrayCompleted(Me, New GetPermanentRegBatchFromTempIDAsStringArrayCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' This operation declares no return value. Invoke's results are discarded, and a
    ''' successful call only proves the reply held no SOAP fault.
    ''' </summary>
    <System.Web.Services.Protocols.SoapRpcMethodAttribute("http://lanvetec.com/COWSWebservice/action/COWSWebServiceMethods.GetPermanentRegBatchFromTempID", RequestNamespace:="http://lanvetec.com/COWSWebservice/message/", ResponseNamespace:="http://lanvetec.com/COWSWebservice/message/")>  _
    Public Sub GetPermanentRegBatchFromTempID(ByVal UserName As String, ByVal Password As String, ByVal TempId As String)
        ' Invoke still blocks until the reply arrives and throws on a fault, even though no value
        ' is kept.
        Me.Invoke("GetPermanentRegBatchFromTempID", New Object() {UserName, Password, TempId})
    End Sub
    
    ''' <summary>
    ''' Returns only the IAsyncResult. There is nothing to read back, but
    ''' EndGetPermanentRegBatchFromTempID must still be called to complete the call and surface
    ''' any fault.
    ''' </summary>
    Public Function BeginGetPermanentRegBatchFromTempID(ByVal UserName As String, ByVal Password As String, ByVal TempId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        ' Same three arguments as the synchronous call.
        Return Me.BeginInvoke("GetPermanentRegBatchFromTempID", New Object() {UserName, Password, TempId}, callback, asyncState)
    End Function
    
    ''' <summary>
    ''' Called only to finish the call and rethrow a fault or transport error; it has no value
    ''' to return.
    ''' </summary>
    Public Sub EndGetPermanentRegBatchFromTempID(ByVal asyncResult As System.IAsyncResult)
        ' EndInvoke's results are ignored. What matters is that it waits for the reply and throws
        ' if the call failed.
        Me.EndInvoke(asyncResult)
    End Sub
    
    Public Overloads Sub GetPermanentRegBatchFromTempIDAsync(ByVal UserName As String, ByVal Password As String, ByVal TempId As String)
        ' Short form with Nothing as userState.
        Me.GetPermanentRegBatchFromTempIDAsync(UserName, Password, TempId, Nothing)
    End Sub
    
    Public Overloads Sub GetPermanentRegBatchFromTempIDAsync(ByVal UserName As String, ByVal Password As String, ByVal TempId As String, ByVal userState As Object)
        ' Lazy creation of the delegate for the no-result form.
        If (Me.GetPermanentRegBatchFromTempIDOperationCompleted Is Nothing) Then
            Me.GetPermanentRegBatchFromTempIDOperationCompleted = AddressOf Me.OnGetPermanentRegBatchFromTempIDOperationCompleted
        End If
        ' Returns at once. Success or failure is reported only through
        ' GetPermanentRegBatchFromTempIDCompleted.
        Me.InvokeAsync("GetPermanentRegBatchFromTempID", New Object() {UserName, Password, TempId}, Me.GetPermanentRegBatchFromTempIDOperationCompleted, userState)
    End Sub
    
    ''' <summary>
    ''' Unlike every other operation, this one raises plain AsyncCompletedEventArgs, so handlers
    ''' get Error, Cancelled and UserState but no results.
    ''' </summary>
    Private Sub OnGetPermanentRegBatchFromTempIDOperationCompleted(ByVal arg As Object)
        If (Not (Me.GetPermanentRegBatchFromTempIDCompletedEvent) Is Nothing) Then
            ' Results is never read here. Only Error, Cancelled and UserState are used.
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' The args are built from three fields, with no results array, unlike the other
            ' operations.
            RaiseEvent GetPermanentRegBatchFromTempIDCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' BatchIntId is the only Integer input among these operations and is serialized as an
    ''' integer, not text.
    ''' </summary>
    <System.Web.Services.Protocols.SoapRpcMethodAttribute("http://lanvetec.com/COWSWebservice/action/COWSWebServiceMethods.TestMethod", RequestNamespace:="http://lanvetec.com/COWSWebservice/message/", ResponseNamespace:="http://lanvetec.com/COWSWebservice/message/")>  _
    Public Function TestMethod(ByVal UserName As String, ByVal Password As String, ByVal BatchIntId As Integer) As <System.Xml.Serialization.SoapElementAttribute("Result")> String
        ' Boxes the Integer into the argument array; the order is user, password, id.
        Dim results() As Object = Me.Invoke("TestMethod", New Object() {UserName, Password, BatchIntId})
        Return CType(results(0),String)
    End Function
    
    Public Function BeginTestMethod(ByVal UserName As String, ByVal Password As String, ByVal BatchIntId As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        ' BatchIntId is boxed into the Object array at index 2, the same as in TestMethod.
        Return Me.BeginInvoke("TestMethod", New Object() {UserName, Password, BatchIntId}, callback, asyncState)
    End Function
    
    Public Function EndTestMethod(ByVal asyncResult As System.IAsyncResult) As String
        ' Throws any fault before the Result is read.
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0),String)
    End Function
    
    Public Overloads Sub TestMethodAsync(ByVal UserName As String, ByVal Password As String, ByVal BatchIntId As Integer)
        ' Short form with Nothing as userState.
        Me.TestMethodAsync(UserName, Password, BatchIntId, Nothing)
    End Sub
    
    Public Overloads Sub TestMethodAsync(ByVal UserName As String, ByVal Password As String, ByVal BatchIntId As Integer, ByVal userState As Object)
        ' Lazy creation of the completion delegate for TestMethod.
        If (Me.TestMethodOperationCompleted Is Nothing) Then
            Me.TestMethodOperationCompleted = AddressOf Me.OnTestMethodOperationCompleted
        End If
        ' The Integer value is copied into the array when the call starts, so later changes to the
        ' caller's variable do not reach the request.
        Me.InvokeAsync("TestMethod", New Object() {UserName, Password, BatchIntId}, Me.TestMethodOperationCompleted, userState)
    End Sub
    
    Private Sub OnTestMethodOperationCompleted(ByVal arg As Object)
        If (Not (Me.TestMethodCompletedEvent) Is Nothing) Then
            ' Converts the completion object so its fields can be rewrapped.
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent TestMethodCompleted(Me, New TestMethodCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' Returns the structure check as a String array instead of the three ByRef outputs of
    ''' CheckStructure.
    ''' </summary>
    <System.Web.Services.Protocols.SoapRpcMethodAttribute("http://lanvetec.com/COWSWebservice/action/COWSWebServiceMethods.CheckStructureAsStringArray", RequestNamespace:="http://lanvetec.com/COWSWebservice/message/", ResponseNamespace:="http://lanvetec.com/COWSWebservice/message/")>  _
    Public Function CheckStructureAsStringArray(ByVal userName As String, ByVal password As String, ByVal molStr As String) As <System.Xml.Serialization.SoapElementAttribute("Result")> String()
        ' Three arguments: user, password and the structure text in molStr.
        Dim results() As Object = Me.Invoke("CheckStructureAsStringArray", New Object() {userName, password, molStr})
        ' Nothing when the Result is nil, as with the other array results.
        Return CType(results(0),String())
    End Function
    
    ''' <summary>
    ''' Same three arguments as CheckStructureAsStringArray.
    ''' </summary>
    Public Function BeginCheckStructureAsStringArray(ByVal userName As String, ByVal password As String, ByVal molStr As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("CheckStructureAsStringArray", New Object() {userName, password, molStr}, callback, asyncState)
    End Function
    
    Public Function EndCheckStructureAsStringArray(ByVal asyncResult As System.IAsyncResult) As String()
        ' Throws any fault before the array cast.
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0),String())
    End Function
    
    Public Overloads Sub CheckStructureAsStringArrayAsync(ByVal userName As String, ByVal password As String, ByVal molStr As String)
        ' Short form with Nothing as userState.
        Me.CheckStructureAsStringArrayAsync(userName, password, molStr, Nothing)
    End Sub
    
    Public Overloads Sub CheckStructureAsStringArrayAsync(ByVal userName As String, ByVal password As String, ByVal molStr As String, ByVal userState As Object)
        ' Lazy creation of the delegate for the array form of the structure check.
        If (Me.CheckStructureAsStringArrayOperationCompleted Is Nothing) Then
            Me.CheckStructureAsStringArrayOperationCompleted = AddressOf Me.OnCheckStructureAsStringArrayOperationCompleted
        End If
        ' Starts the request and returns. CheckStructureAsStringArrayCompleted reports the
        ' outcome.
        Me.InvokeAsync("CheckStructureAsStringArray", New Object() {userName, password, molStr}, Me.CheckStructureAsStringArrayOperationCompleted, userState)
    End Sub
    
    Private Sub OnCheckStructureAsStringArrayOperationCompleted(ByVal arg As Object)
        If (Not (Me.CheckStructureAsStringArrayCompletedEvent) Is Nothing) Then
            ' Converts the completion object so its results array can be handed on.
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent CheckStructureAsStringArrayCompleted(Me, New CheckStructureAsStringArrayCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' CheckStructure has no return value, so its three ByRef outputs take results(0) to
    ''' results(2) in the response's order. Only userName, password and molStr go out; whatever
    ''' the ByRef variables held before is never sent.
    ''' </summary>
    <System.Web.Services.Protocols.SoapRpcMethodAttribute("http://lanvetec.com/COWSWebservice/action/COWSWebServiceMethods.CheckStructure", RequestNamespace:="http://lanvetec.com/COWSWebservice/message/", ResponseNamespace:="http://lanvetec.com/COWSWebservice/message/")>  _
    Public Sub CheckStructure(ByVal userName As String, ByVal password As String, ByVal molStr As String, ByRef Registration_Number As String, ByRef Batch_Number As Integer, ByRef StructureFound As Boolean)
        ' Suppose a reply carries a registration number, batch 3 and a true flag. Then results
        ' holds three elements, and the lines below set Batch_Number to 3 and StructureFound to
        ' True.
        Dim results() As Object = Me.Invoke("CheckStructure", New Object() {userName, password, molStr})
        ' The order is fixed: registration number, then batch number, then the found flag.
        ' Reordering these lines swaps values between differently typed outputs and fails the
        ' casts.
        Registration_Number = CType(results(0),String)
        ' CType of Nothing to Integer yields 0, so an absent batch number is indistinguishable
        ' from batch 0.
        Batch_Number = CType(results(1),Integer)
        ' An absent flag likewise becomes False, which reads the same as "structure not
        ' found".
        StructureFound = CType(results(2),Boolean)
    End Sub
    
    ''' <summary>
    ''' The Begin form has no output parameters; the outputs exist only after EndCheckStructure.
    ''' </summary>
    Public Function BeginCheckStructure(ByVal userName As String, ByVal password As String, ByVal molStr As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        ' A Begin method cannot write to ByRef variables after it returns, so the three outputs
        ' move to EndCheckStructure.
        Return Me.BeginInvoke("CheckStructure", New Object() {userName, password, molStr}, callback, asyncState)
    End Function
    
    ''' <summary>
    ''' The End form carries the same three ByRef outputs as the synchronous call and fills them
    ''' from the same results positions.
    ''' </summary>
    Public Sub EndCheckStructure(ByVal asyncResult As System.IAsyncResult, ByRef Registration_Number As String, ByRef Batch_Number As Integer, ByRef StructureFound As Boolean)
        ' Must be given the IAsyncResult from BeginCheckStructure. The three assignments below
        ' then fill the caller's variables.
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Registration_Number = CType(results(0),String)
        Batch_Number = CType(results(1),Integer)
        ' Same order and conversions as the synchronous form. A nil flag reads as False here too.
        StructureFound = CType(results(2),Boolean)
    End Sub
    
    Public Overloads Sub CheckStructureAsync(ByVal userName As String, ByVal password As String, ByVal molStr As String)
        ' Short form with Nothing as userState.
        Me.CheckStructureAsync(userName, password, molStr, Nothing)
    End Sub
    
    ''' <summary>
    ''' This form has no output parameters either. The three values reach the handler only
    ''' through the results array passed to CheckStructureCompletedEventArgs.
    ''' </summary>
    Public Overloads Sub CheckStructureAsync(ByVal userName As String, ByVal password As String, ByVal molStr As String, ByVal userState As Object)
        ' Lazy creation of the delegate for CheckStructure.
        If (Me.CheckStructureOperationCompleted Is Nothing) Then
            Me.CheckStructureOperationCompleted = AddressOf Me.OnCheckStructureOperationCompleted
        End If
        ' Only the three inputs are queued. There are no caller variables for this form to fill
        ' later.
        Me.InvokeAsync("CheckStructure", New Object() {userName, password, molStr}, Me.CheckStructureOperationCompleted, userState)
    End Sub
    
    ''' <summary>
    ''' When no CheckStructureCompleted handler is attached, the three outputs are lost.
    ''' </summary>
    Private Sub OnCheckStructureOperationCompleted(ByVal arg As Object)
        If (Not (Me.CheckStructureCompletedEvent) Is Nothing) Then
            ' Converts the completion object so its three-element results array can be handed on.
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent CheckStructureCompleted(Me, New CheckStructureCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' The SSO form sends a Ticket in place of user name and password. The barcode comes first.
    ''' </summary>
    <System.Web.Services.Protocols.SoapRpcMethodAttribute("http://lanvetec.com/COWSWebservice/action/COWSWebServiceMethods.FetchContainerIDViaBarcodeSSO", RequestNamespace:="http://lanvetec.com/COWSWebservice/message/", ResponseNamespace:="http://lanvetec.com/COWSWebservice/message/")>  _
    Public Function FetchContainerIDViaBarcodeSSO(ByVal barcode As String, ByVal Ticket As String) As <System.Xml.Serialization.SoapElementAttribute("Result")> String
        ' Two arguments only: barcode, then Ticket.
        Dim results() As Object = Me.Invoke("FetchContainerIDViaBarcodeSSO", New Object() {barcode, Ticket})
        ' Returns the service's answer for the barcode as a String, or Nothing if the Result was
        ' nil.
        Return CType(results(0),String)
    End Function
    
    ''' <summary>
    ''' Same two arguments as FetchContainerIDViaBarcodeSSO, barcode first.
    ''' </summary>
    Public Function BeginFetchContainerIDViaBarcodeSSO(ByVal barcode As String, ByVal Ticket As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        ' The barcode stays at index 0 and the Ticket at index 1, matching the synchronous form.
        Return Me.BeginInvoke("FetchContainerIDViaBarcodeSSO", New Object() {barcode, Ticket}, callback, asyncState)
    End Function
    
    Public Function EndFetchContainerIDViaBarcodeSSO(ByVal asyncResult As System.IAsyncResult) As String
        ' Throws any fault before the Result is read.
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0),String)
    End Function
    
    Public Overloads Sub FetchContainerIDViaBarcodeSSOAsync(ByVal barcode As String, ByVal Ticket As String)
        ' Short form with Nothing as userState.
        Me.FetchContainerIDViaBarcodeSSOAsync(barcode, Ticket, Nothing)
    End Sub
    
    Public Overloads Sub FetchContainerIDViaBarcodeSSOAsync(ByVal barcode As String, ByVal Ticket As String, ByVal userState As Object)
        ' Lazy creation of the delegate for the ticket-based lookup.
        If (Me.FetchContainerIDViaBarcodeSSOOperationCompleted Is Nothing) Then
            Me.FetchContainerIDViaBarcodeSSOOperationCompleted = AddressOf Me.OnFetchContainerIDViaBarcodeSSOOperationCompleted
        End If
        ' Returns at once. FetchContainerIDViaBarcodeSSOCompleted reports the outcome.
        Me.InvokeAsync("FetchContainerIDViaBarcodeSSO", New Object() {barcode, Ticket}, Me.FetchContainerIDViaBarcodeSSOOperationCompleted, userState)
    End Sub
    
    Private Sub OnFetchContainerIDViaBarcodeSSOOperationCompleted(ByVal arg As Object)
        If (Not (Me.FetchContainerIDViaBarcodeSSOCompletedEvent) Is Nothing) Then
            ' Converts the completion object so its fields can be rewrapped.
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent FetchContainerIDViaBarcodeSSOCompleted(Me, New FetchContainerIDViaBarcodeSSOCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' The barcode precedes the credentials here, the reverse of most operations in this class.
    ''' </summary>
    <System.Web.Services.Protocols.SoapRpcMethodAttribute("http://lanvetec.com/COWSWebservice/action/COWSWebServiceMethods.FetchContainerIDViaBarcode", RequestNamespace:="http://lanvetec.com/COWSWebservice/message/", ResponseNamespace:="http://lanvetec.com/COWSWebservice/message/")>  _
    Public Function FetchContainerIDViaBarcode(ByVal barcode As String, ByVal userName As String, ByVal password As String) As <System.Xml.Serialization.SoapElementAttribute("Result")> String
        ' Order: barcode, userName, password.
        Dim results() As Object = Me.Invoke("FetchContainerIDViaBarcode", New Object() {barcode, userName, password})
        ' Returns the service's answer for the barcode as a String.
        Return CType(results(0),String)
    End Function
    
    ''' <summary>
    ''' Same three arguments, barcode first, as FetchContainerIDViaBarcode.
    ''' </summary>
    Public Function BeginFetchContainerIDViaBarcode(ByVal barcode As String, ByVal userName As String, ByVal password As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("FetchContainerIDViaBarcode", New Object() {barcode, userName, password}, callback, asyncState)
    End Function
    
    Public Function EndFetchContainerIDViaBarcode(ByVal asyncResult As System.IAsyncResult) As String
        ' Throws any fault before the Result is read.
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0),String)
    End Function
    
    Public Overloads Sub FetchContainerIDViaBarcodeAsync(ByVal barcode As String, ByVal userName As String, ByVal password As String)
        ' Short form with Nothing as userState.
        Me.FetchContainerIDViaBarcodeAsync(barcode, userName, password, Nothing)
    End Sub
    
    Public Overloads Sub FetchContainerIDViaBarcodeAsync(ByVal barcode As String, ByVal userName As String, ByVal password As String, ByVal userState As Object)
        ' Lazy creation of the delegate for the credential-based lookup.
        If (Me.FetchContainerIDViaBarcodeOperationCompleted Is Nothing) Then
            Me.FetchContainerIDViaBarcodeOperationCompleted = AddressOf Me.OnFetchContainerIDViaBarcodeOperationCompleted
        End If
        ' Barcode at index 0, then the credentials, the reverse of most calls here.
        Me.InvokeAsync("FetchContainerIDViaBarcode", New Object() {barcode, userName, password}, Me.FetchContainerIDViaBarcodeOperationCompleted, userState)
    End Sub
    
    Private Sub OnFetchContainerIDViaBarcodeOperationCompleted(ByVal arg As Object)
        If (Not (Me.FetchContainerIDViaBarcodeCompletedEvent) Is Nothing) Then
            ' Converts the completion object so its fields can be rewrapped.
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent FetchContainerIDViaBarcodeCompleted(Me, New FetchContainerIDViaBarcodeCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' This is the only operation whose Result is an Integer. A nil Result turns into 0 through
    ''' CType rather than raising an error.
    ''' </summary>
    <System.Web.Services.Protocols.SoapRpcMethodAttribute("http://lanvetec.com/COWSWebservice/action/COWSWebServiceMethods.RegisterInvCompound", RequestNamespace:="http://lanvetec.com/COWSWebservice/message/", ResponseNamespace:="http://lanvetec.com/COWSWebservice/message/")>  _
    Public Function RegisterInvCompound(ByVal UserName As String, ByVal Password As String, ByVal fieldValues As String, ByVal [Structure] As String) As <System.Xml.Serialization.SoapElementAttribute("Result")> Integer
        Dim results() As Object = Me.Invoke("RegisterInvCompound", New Object() {UserName, Password, fieldValues, [Structure]})
        ' With Option Strict off or on, CType(Nothing, Integer) gives 0, so a 0 here may mean
        ' no value came back.
        Return CType(results(0),Integer)
    End Function
    
    Public Function BeginRegisterInvCompound(ByVal UserName As String, ByVal Password As String, ByVal fieldValues As String, ByVal [Structure] As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        ' Same four arguments and order as RegisterInvCompound: user, password, fieldValues,
        ' Structure. InsertInvCompound and CreateContainer use this order too.
        Return Me.BeginInvoke("RegisterInvCompound", New Object() {UserName, Password, fieldValues, [Structure]}, callback, asyncState)
    End Function
    
    ''' <summary>
    ''' Shares the Integer conversion, and its 0-for-Nothing behaviour, with
    ''' RegisterInvCompound.
    ''' </summary>
    Public Function EndRegisterInvCompound(ByVal asyncResult As System.IAsyncResult) As Integer
        ' Throws any fault before the Integer conversion.
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0),Integer)
    End Function
    
    Public Overloads Sub RegisterInvCompoundAsync(ByVal UserName As String, ByVal Password As String, ByVal fieldValues As String, ByVal [Structure] As String)
        ' Short form with Nothing as userState.
        Me.RegisterInvCompoundAsync(UserName, Password, fieldValues, [Structure], Nothing)
    End Sub
    
    Public Overloads Sub RegisterInvCompoundAsync(ByVal UserName As String, ByVal Password As String, ByVal fieldValues As String, ByVal [Structure] As String, ByVal userState As Object)
        ' Lazy creation of the delegate for RegisterInvCompound.
        If (Me.RegisterInvCompoundOperationCompleted Is Nothing) Then
            Me.RegisterInvCompoundOperationCompleted = AddressOf Me.OnRegisterInvCompoundOperationCompleted
        End If
        ' Returns at once. The Integer result arrives boxed inside the results array given to
        ' RegisterInvCompoundCompleted.
        Me.InvokeAsync("RegisterInvCompound", New Object() {UserName, Password, fieldValues, [Structure]}, Me.RegisterInvCompoundOperationCompleted, userState)
    End Sub
    
    Private Sub OnRegisterInvCompoundOperationCompleted(ByVal arg As Object)
        If (Not (Me.RegisterInvCompoundCompletedEvent) Is Nothing) Then
            ' Converts the completion object so its raw results can be handed on.
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent RegisterInvCompoundCompleted(Me, New RegisterInvCompoundCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' iDuplicateType and sDupCmpIDs are in/out. Their current values are sent as the fifth and
    ''' sixth arguments, then overwritten from the reply. results(0) is the return value and
    ''' results(1), results(2) are the two outputs.
    ''' </summary>
    <System.Web.Services.Protocols.SoapRpcMethodAttribute("http://lanvetec.com/COWSWebservice/action/COWSWebServiceMethods.ResolveInvCompound", RequestNamespace:="http://lanvetec.com/COWSWebservice/message/", ResponseNamespace:="http://lanvetec.com/COWSWebservice/message/")>  _
    Public Function ResolveInvCompound(ByVal UserName As String, ByVal Password As String, ByVal fieldValues As String, ByVal [Structure] As String, ByRef iDuplicateType As Integer, ByRef sDupCmpIDs As String) As <System.Xml.Serialization.SoapElementAttribute("Result")> String
        ' The in/out values go out at indexes 4 and 5 with whatever the caller holds now. A caller
        ' holding 1 sends 1; if the reply carries 2, the next line leaves its variable at 2.
        Dim results() As Object = Me.Invoke("ResolveInvCompound", New Object() {UserName, Password, fieldValues, [Structure], iDuplicateType, sDupCmpIDs})
        ' Assigned before the return, so the caller's variables change even though the call
        ' also returns a value. A nil duplicate type becomes 0 through CType.
        iDuplicateType = CType(results(1),Integer)
        ' A nil list of duplicate IDs sets sDupCmpIDs to Nothing, replacing the value the caller
        ' sent.
        sDupCmpIDs = CType(results(2),String)
        ' The return value sits at index 0, ahead of the two outputs already read.
        Return CType(results(0),String)
    End Function
    
    ''' <summary>
    ''' Here the two in/out values are ByVal and are only sent. The caller's variables are not
    ''' updated; EndResolveInvCompound delivers the new values.
    ''' </summary>
    Public Function BeginResolveInvCompound(ByVal UserName As String, ByVal Password As String, ByVal fieldValues As String, ByVal [Structure] As String, ByVal iDuplicateType As Integer, ByVal sDupCmpIDs As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        ' The two values are placed at indexes 4 and 5, the same positions as in the synchronous
        ' call.
        Return Me.BeginInvoke("ResolveInvCompound", New Object() {UserName, Password, fieldValues, [Structure], iDuplicateType, sDupCmpIDs}, callback, asyncState)
    End Function
    
    ''' <summary>
    ''' This reads the same results layout as the synchronous call: index 0 is returned, and
    ''' indexes 1 and 2 go to the ByRef parameters.
    ''' </summary>
    Public Function EndResolveInvCompound(ByVal asyncResult As System.IAsyncResult, ByRef iDuplicateType As Integer, ByRef sDupCmpIDs As String) As String
        ' Throws any fault before any ByRef variable is touched, so on failure the caller's
        ' variables keep their old values.
        Dim results() As Object = Me.EndInvoke(asyncResult)
        ' A reply whose duplicate type is 0 and one with no duplicate type both leave 0 here.
        iDuplicateType = CType(results(1),Integer)
        sDupCmpIDs = CType(results(2),String)
        Return CType(results(0),String)
    End Function
    
    Public Overloads Sub ResolveInvCompoundAsync(ByVal UserName As String, ByVal Password As String, ByVal fieldValues As String, ByVal [Structure] As String, ByVal iDuplicateType As Integer, ByVal sDupCmpIDs As String)
        ' Short form with Nothing as userState.
        Me.ResolveInvCompoundAsync(UserName, Password, fieldValues, [Structure], iDuplicateType, sDupCmpIDs, Nothing)
    End Sub
    
    ''' <summary>
    ''' Only the starting values are sent from here. The updated duplicate type and IDs come
    ''' back inside the results array handed to ResolveInvCompoundCompletedEventArgs.
    ''' </summary>
    Public Overloads Sub ResolveInvCompoundAsync(ByVal UserName As String, ByVal Password As String, ByVal fieldValues As String, ByVal [Structure] As String, ByVal iDuplicateType As Integer, ByVal sDupCmpIDs As String, ByVal userState As Object)
        ' Lazy creation of the delegate for ResolveInvCompound.
        If (Me.ResolveInvCompoundOperationCompleted Is Nothing) Then
            Me.ResolveInvCompoundOperationCompleted = AddressOf Me.OnResolveInvCompoundOperationCompleted
        End If
        ' The six-element array matches the synchronous request, with the starting duplicate type
        ' and IDs at indexes 4 and 5.
        Me.InvokeAsync("ResolveInvCompound", New Object() {UserName, Password, fieldValues, [Structure], iDuplicateType, sDupCmpIDs}, Me.ResolveInvCompoundOperationCompleted, userState)
    End Sub
    
    Private Sub OnResolveInvCompoundOperationCompleted(ByVal arg As Object)
        If (Not (Me.ResolveInvCompoundCompletedEvent) Is Nothing) Then
            ' Converts the completion object so its three-element results array can be handed on.
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent ResolveInvCompoundCompleted(Me, New ResolveInvCompoundCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' Same four arguments as RegisterInvCompound, but the Result is a String, so no
    ''' 0-for-Nothing conversion applies.
    ''' </summary>
    <System.Web.Services.Protocols.SoapRpcMethodAttribute("http://lanvetec.com/COWSWebservice/action/COWSWebServiceMethods.InsertInvCompound", RequestNamespace:="http://lanvetec.com/COWSWebservice/message/", ResponseNamespace:="http://lanvetec.com/COWSWebservice/message/")>  _
    Public Function InsertInvCompound(ByVal UserName As String, ByVal Password As String, ByVal fieldValues As String, ByVal [Structure] As String) As <System.Xml.Serialization.SoapElementAttribute("Result")> String
        ' [Structure] is bracketed only because Structure is a VB keyword; its wire name is
        ' still Structure.
        Dim results() As Object = Me.Invoke("InsertInvCompound", New Object() {UserName, Password, fieldValues, [Structure]})
        ' The Result string of the insert, or Nothing if the reply's Result was nil.
        Return CType(results(0),String)
    End Function
    
    ''' <summary>
    ''' Same four arguments as InsertInvCompound.
    ''' </summary>
    Public Function BeginInsertInvCompound(ByVal UserName As String, ByVal Password As String, ByVal fieldValues As String, ByVal [Structure] As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("InsertInvCompound", New Object() {UserName, Password, fieldValues, [Structure]}, callback, asyncState)
    End Function
    
    Public Function EndInsertInvCompound(ByVal asyncResult As System.IAsyncResult) As String
        ' Throws any fault before the Result is read.
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0),String)
    End Function
    
    Public Overloads Sub InsertInvCompoundAsync(ByVal UserName As String, ByVal Password As String, ByVal fieldValues As String, ByVal [Structure] As String)
        ' Short form with Nothing as userState.
        Me.InsertInvCompoundAsync(UserName, Password, fieldValues, [Structure], Nothing)
    End Sub
    
    Public Overloads Sub InsertInvCompoundAsync(ByVal UserName As String, ByVal Password As String, ByVal fieldValues As String, ByVal [Structure] As String, ByVal userState As Object)
        ' Lazy creation of the delegate for InsertInvCompound.
        If (Me.InsertInvCompoundOperationCompleted Is Nothing) Then
            Me.InsertInvCompoundOperationCompleted = AddressOf Me.OnInsertInvCompoundOperationCompleted
        End If
        ' Returns at once. InsertInvCompoundCompleted reports the outcome.
        Me.InvokeAsync("InsertInvCompound", New Object() {UserName, Password, fieldValues, [Structure]}, Me.InsertInvCompoundOperationCompleted, userState)
    End Sub
    
    Private Sub OnInsertInvCompoundOperationCompleted(ByVal arg As Object)
        If (Not (Me.InsertInvCompoundCompletedEvent) Is Nothing) Then
            ' Converts the completion object so its fields can be rewrapped.
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent InsertInvCompoundCompleted(Me, New InsertInvCompoundCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' SSO update: Ticket then fieldValues, with no separate user name or password.
    ''' </summary>
    <System.Web.Services.Protocols.SoapRpcMethodAttribute("http://lanvetec.com/COWSWebservice/action/COWSWebServiceMethods.UpdateContainerSSO", RequestNamespace:="http://lanvetec.com/COWSWebservice/message/", ResponseNamespace:="http://lanvetec.com/COWSWebservice/message/")>  _
    Public Function UpdateContainerSSO(ByVal Ticket As String, ByVal fieldValues As String) As <System.Xml.Serialization.SoapElementAttribute("Result")> String
        ' Two arguments; the Ticket goes first.
        Dim results() As Object = Me.Invoke("UpdateContainerSSO", New Object() {Ticket, fieldValues})
        ' The Result string of the update, returned unchanged.
        Return CType(results(0),String)
    End Function
    
    ''' <summary>
    ''' Same two arguments as UpdateContainerSSO, Ticket first.
    ''' </summary>
    Public Function BeginUpdateContainerSSO(ByVal Ticket As String, ByVal fieldValues As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("UpdateContainerSSO", New Object() {Ticket, fieldValues}, callback, asyncState)
    End Function
    
    Public Function EndUpdateContainerSSO(ByVal asyncResult As System.IAsyncResult) As String
        ' Throws any fault before the Result is read.
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0),String)
    End Function
    
    Public Overloads Sub UpdateContainerSSOAsync(ByVal Ticket As String, ByVal fieldValues As String)
        ' Short form with Nothing as userState.
        Me.UpdateContainerSSOAsync(Ticket, fieldValues, Nothing)
    End Sub
    
    Public Overloads Sub UpdateContainerSSOAsync(ByVal Ticket As String, ByVal fieldValues As String, ByVal userState As Object)
        ' Lazy creation of the delegate for the ticket-based update.
        If (Me.UpdateContainerSSOOperationCompleted Is Nothing) Then
            Me.UpdateContainerSSOOperationCompleted = AddressOf Me.OnUpdateContainerSSOOperationCompleted
        End If
        ' Returns at once. UpdateContainerSSOCompleted reports the outcome.
        Me.InvokeAsync("UpdateContainerSSO", New Object() {Ticket, fieldValues}, Me.UpdateContainerSSOOperationCompleted, userState)
    End Sub
    
    Private Sub OnUpdateContainerSSOOperationCompleted(ByVal arg As Object)
        If (Not (Me.UpdateContainerSSOCompletedEvent) Is Nothing) Then
            ' Converts the completion object so its fields can be rewrapped.
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent UpdateContainerSSOCompleted(Me, New UpdateContainerSSOCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' The credential form of UpdateContainerSSO. Field values are the last of three arguments.
    ''' </summary>
    <System.Web.Services.Protocols.SoapRpcMethodAttribute("http://lanvetec.com/COWSWebservice/action/COWSWebServiceMethods.UpdateContainer", RequestNamespace:="http://lanvetec.com/COWSWebservice/message/", ResponseNamespace:="http://lanvetec.com/COWSWebservice/message/")>  _
    Public Function UpdateContainer(ByVal UserName As String, ByVal Password As String, ByVal fieldValues As String) As <System.Xml.Serialization.SoapElementAttribute("Result")> String
        ' Three arguments: user, password, then field values.
        Dim results() As Object = Me.Invoke("UpdateContainer", New Object() {UserName, Password, fieldValues})
        ' The Result string of the update, or Nothing if the reply's Result was nil.
        Return CType(results(0),String)
    End Function
    
    ''' <summary>
    ''' Same three arguments as UpdateContainer.
    ''' </summary>
    Public Function BeginUpdateContainer(ByVal UserName As String, ByVal Password As String, ByVal fieldValues As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("UpdateContainer", New Object() {UserName, Password, fieldValues}, callback, asyncState)
    End Function
    
    Public Function EndUpdateContainer(ByVal asyncResult As System.IAsyncResult) As String
        ' Throws any fault before the Result is read.
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0),String)
    End Function
    
    Public Overloads Sub UpdateContainerAsync(ByVal UserName As String, ByVal Password As String, ByVal fieldValues As String)
        ' Short form with Nothing as userState.
        Me.UpdateContainerAsync(UserName, Password, fieldValues, Nothing)
    End Sub
    
    Public Overloads Sub UpdateContainerAsync(ByVal UserName As String, ByVal Password As String, ByVal fieldValues As String, ByVal userState As Object)
        ' Lazy creation of the delegate for the credential-based update.
        If (Me.UpdateContainerOperationCompleted Is Nothing) Then
            Me.UpdateContainerOperationCompleted = AddressOf Me.OnUpdateContainerOperationCompleted
        End If
        ' Returns at once. UpdateContainerCompleted reports the outcome.
        Me.InvokeAsync("UpdateContainer", New Object() {UserName, Password, fieldValues}, Me.UpdateContainerOperationCompleted, userState)
    End Sub
    
    Private Sub OnUpdateContainerOperationCompleted(ByVal arg As Object)
        If (Not (Me.UpdateContainerCompletedEvent) Is Nothing) Then
            ' Converts the completion object so its fields can be rewrapped.
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent UpdateContainerCompleted(Me, New UpdateContainerCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' Ticket, fieldValues, then the structure text, in that order.
    ''' </summary>
    <System.Web.Services.Protocols.SoapRpcMethodAttribute("http://lanvetec.com/COWSWebservice/action/COWSWebServiceMethods.CreateContainerSSO", RequestNamespace:="http://lanvetec.com/COWSWebservice/message/", ResponseNamespace:="http://lanvetec.com/COWSWebservice/message/")>  _
    Public Function CreateContainerSSO(ByVal Ticket As String, ByVal fieldValues As String, ByVal [Structure] As String) As <System.Xml.Serialization.SoapElementAttribute("Result")> String
        ' The structure text is passed as the third argument, after the field values.
        Dim results() As Object = Me.Invoke("CreateContainerSSO", New Object() {Ticket, fieldValues, [Structure]})
        ' The Result string of the create, returned unchanged.
        Return CType(results(0),String)
    End Function
    
    ''' <summary>
    ''' Same three arguments as CreateContainerSSO.
    ''' </summary>
    Public Function BeginCreateContainerSSO(ByVal Ticket As String, ByVal fieldValues As String, ByVal [Structure] As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("CreateContainerSSO", New Object() {Ticket, fieldValues, [Structure]}, callback, asyncState)
    End Function
    
    Public Function EndCreateContainerSSO(ByVal asyncResult As System.IAsyncResult) As String
        ' Throws any fault before the Result is read.
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0),String)
    End Function
    
    Public Overloads Sub CreateContainerSSOAsync(ByVal Ticket As String, ByVal fieldValues As String, ByVal [Structure] As String)
        ' Short form with Nothing as userState.
        Me.CreateContainerSSOAsync(Ticket, fieldValues, [Structure], Nothing)
    End Sub
    
    Public Overloads Sub CreateContainerSSOAsync(ByVal Ticket As String, ByVal fieldValues As String, ByVal [Structure] As String, ByVal userState As Object)
        ' Lazy creation of the delegate for the ticket-based create.
        If (Me.CreateContainerSSOOperationCompleted Is Nothing) Then
            Me.CreateContainerSSOOperationCompleted = AddressOf Me.OnCreateContainerSSOOperationCompleted
        End If
        ' Each call starts its own create request. Starting it twice before the first completes
        ' sends two.
        Me.InvokeAsync("CreateContainerSSO", New Object() {Ticket, fieldValues, [Structure]}, Me.CreateContainerSSOOperationCompleted, userState)
    End Sub
    
    Private Sub OnCreateContainerSSOOperationCompleted(ByVal arg As Object)
        If (Not (Me.CreateContainerSSOCompletedEvent) Is Nothing) Then
            ' Converts the completion object so its fields can be rewrapped.
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent CreateContainerSSOCompleted(Me, New CreateContainerSSOCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' Credentials come first, then field values, then structure: four arguments.
    ''' </summary>
    <System.Web.Services.Protocols.SoapRpcMethodAttribute("http://lanvetec.com/COWSWebservice/action/COWSWebServiceMethods.CreateContainer", RequestNamespace:="http://lanvetec.com/COWSWebservice/message/", ResponseNamespace:="http://lanvetec.com/COWSWebservice/message/")>  _
    Public Function CreateContainer(ByVal UserName As String, ByVal Password As String, ByVal fieldValues As String, ByVal [Structure] As String) As <System.Xml.Serialization.SoapElementAttribute("Result")> String
        ' The argument order must stay user, password, fieldValues, [Structure].
        Dim results() As Object = Me.Invoke("CreateContainer", New Object() {UserName, Password, fieldValues, [Structure]})
        ' The Result string of the create, or Nothing if the reply's Result was nil.
        Return CType(results(0),String)
    End Function
    
    ''' <summary>
    ''' Same four arguments as CreateContainer.
    ''' </summary>
    Public Function BeginCreateContainer(ByVal UserName As String, ByVal Password As String, ByVal fieldValues As String, ByVal [Structure] As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("CreateContainer", New Object() {UserName, Password, fieldValues, [Structure]}, callback, asyncState)
    End Function
    
    Public Function EndCreateContainer(ByVal asyncResult As System.IAsyncResult) As String
        ' Throws any fault before the Result is read.
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0),String)
    End Function
    
    Public Overloads Sub CreateContainerAsync(ByVal UserName As String, ByVal Password As String, ByVal fieldValues As String, ByVal [Structure] As String)
        ' Short form with Nothing as userState.
        Me.CreateContainerAsync(UserName, Password, fieldValues, [Structure], Nothing)
    End Sub
    
    Public Overloads Sub CreateContainerAsync(ByVal UserName As String, ByVal Password As String, ByVal fieldValues As String, ByVal [Structure] As String, ByVal userState As Object)
        ' Lazy creation of the delegate for the credential-based create.
        If (Me.CreateContainerOperationCompleted Is Nothing) Then
            Me.CreateContainerOperationCompleted = AddressOf Me.OnCreateContainerOperationCompleted
        End If
        ' Returns at once. CreateContainerCompleted reports the outcome.
        Me.InvokeAsync("CreateContainer", New Object() {UserName, Password, fieldValues, [Structure]}, Me.CreateContainerOperationCompleted, userState)
    End Sub
    
    Private Sub OnCreateContainerOperationCompleted(ByVal arg As Object)
        If (Not (Me.CreateContainerCompletedEvent) Is Nothing) Then
            ' Converts the completion object so its fields can be rewrapped.
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent CreateContainerCompleted(Me, New CreateContainerCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' This is the only operation besides GetSupplierList that sends no credentials.
    ''' </summary>
    <System.Web.Services.Protocols.SoapRpcMethodAttribute("http://lanvetec.com/COWSWebservice/action/COWSWebServiceMethods.EchoString", RequestNamespace:="http://lanvetec.com/COWSWebservice/message/", ResponseNamespace:="http://lanvetec.com/COWSWebservice/message/")>  _
    Public Function EchoString(ByVal str As String) As <System.Xml.Serialization.SoapElementAttribute("Result")> String
        ' One argument; the reply is returned as a plain string.
        Dim results() As Object = Me.Invoke("EchoString", New Object() {str})
        ' The request holds only str. No user name, password or ticket goes with it.
        Return CType(results(0),String)
    End Function
    
    ''' <summary>
    ''' Begin form with the single text argument.
    ''' </summary>
    Public Function BeginEchoString(ByVal str As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("EchoString", New Object() {str}, callback, asyncState)
    End Function
    
    Public Function EndEchoString(ByVal asyncResult As System.IAsyncResult) As String
        ' Throws any fault before the Result is read.
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0),String)
    End Function
    
    Public Overloads Sub EchoStringAsync(ByVal str As String)
        ' Short form with Nothing as userState.
        Me.EchoStringAsync(str, Nothing)
    End Sub
    
    Public Overloads Sub EchoStringAsync(ByVal str As String, ByVal userState As Object)
        ' Lazy creation of the delegate for EchoString.
        If (Me.EchoStringOperationCompleted Is Nothing) Then
            Me.EchoStringOperationCompleted = AddressOf Me.OnEchoStringOperationCompleted
        End If
        ' One-element array. EchoStringCompleted reports the reply.
        Me.InvokeAsync("EchoString", New Object() {str}, Me.EchoStringOperationCompleted, userState)
    End Sub
    
    Private Sub OnEchoStringOperationCompleted(ByVal arg As Object)
        If (Not (Me.EchoStringCompletedEvent) Is Nothing) Then
            ' Converts the completion object so its fields can be rewrapped.
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent EchoStringCompleted(Me, New EchoStringCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' Eight parameters, with the query text first and the credentials third and fourth.
    ''' MaxHitCount is serialized as an integer.
    ''' </summary>
    <System.Web.Services.Protocols.SoapRpcMethodAttribute("http://lanvetec.com/COWSWebservice/action/COWSWebServiceMethods.Search", RequestNamespace:="http://lanvetec.com/COWSWebservice/message/", ResponseNamespace:="http://lanvetec.com/COWSWebservice/message/")>  _
    Public Function Search(ByVal sQuery As String, ByVal SubstanceName As String, ByVal Username As String, ByVal Password As String, ByVal pHostname As String, ByVal SearchDomain As String, ByVal SearchType As String, ByVal MaxHitCount As Integer) As <System.Xml.Serialization.SoapElementAttribute("Result")> String
        ' Positions must match: sQuery, SubstanceName, Username, Password, pHostname,
        ' SearchDomain, SearchType, MaxHitCount.
        Dim results() As Object = Me.Invoke("Search", New Object() {sQuery, SubstanceName, Username, Password, pHostname, SearchDomain, SearchType, MaxHitCount})
        ' One String comes back however many hits MaxHitCount allows, so every hit arrives inside
        ' this one value.
        Return CType(results(0),String)
    End Function
    
    ''' <summary>
    ''' Same eight arguments as Search, then the callback and its state.
    ''' </summary>
    Public Function BeginSearch(ByVal sQuery As String, ByVal SubstanceName As String, ByVal Username As String, ByVal Password As String, ByVal pHostname As String, ByVal SearchDomain As String, ByVal SearchType As String, ByVal MaxHitCount As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        ' MaxHitCount is boxed at index 7. A value of 50, for example, goes out as the Integer 50.
        Return Me.BeginInvoke("Search", New Object() {sQuery, SubstanceName, Username, Password, pHostname, SearchDomain, SearchType, MaxHitCount}, callback, asyncState)
    End Function
    
    Public Function EndSearch(ByVal asyncResult As System.IAsyncResult) As String
        ' Throws any fault before the Result is read.
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0),String)
    End Function
    
    Public Overloads Sub SearchAsync(ByVal sQuery As String, ByVal SubstanceName As String, ByVal Username As String, ByVal Password As String, ByVal pHostname As String, ByVal SearchDomain As String, ByVal SearchType As String, ByVal MaxHitCount As Integer)
        ' Short form with Nothing as userState.
        Me.SearchAsync(sQuery, SubstanceName, Username, Password, pHostname, SearchDomain, SearchType, MaxHitCount, Nothing)
    End Sub
    
    Public Overloads Sub SearchAsync(ByVal sQuery As String, ByVal SubstanceName As String, ByVal Username As String, ByVal Password As String, ByVal pHostname As String, ByVal SearchDomain As String, ByVal SearchType As String, ByVal MaxHitCount As Integer, ByVal userState As Object)
        ' Lazy creation of the delegate for Search.
        If (Me.SearchOperationCompleted Is Nothing) Then
            Me.SearchOperationCompleted = AddressOf Me.OnSearchOperationCompleted
        End If
        ' Returns at once. SearchCompleted reports the outcome.
        Me.InvokeAsync("Search", New Object() {sQuery, SubstanceName, Username, Password, pHostname, SearchDomain, SearchType, MaxHitCount}, Me.SearchOperationCompleted, userState)
    End Sub
    
    Private Sub OnSearchOperationCompleted(ByVal arg As Object)
        If (Not (Me.SearchCompletedEvent) Is Nothing) Then
            ' Converts the completion object so its fields can be rewrapped.
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent SearchCompleted(Me, New SearchCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' Like Search, but a single Ticket replaces Username and Password, leaving seven
    ''' parameters.
    ''' </summary>
    <System.Web.Services.Protocols.SoapRpcMethodAttribute("http://lanvetec.com/COWSWebservice/action/COWSWebServiceMethods.SearchSSO", RequestNamespace:="http://lanvetec.com/COWSWebservice/message/", ResponseNamespace:="http://lanvetec.com/COWSWebservice/message/")>  _
    Public Function SearchSSO(ByVal sQuery As String, ByVal SubstanceName As String, ByVal Ticket As String, ByVal pHostname As String, ByVal SearchDomain As String, ByVal SearchType As String, ByVal MaxHitCount As Integer) As <System.Xml.Serialization.SoapElementAttribute("Result")> String
        ' The Ticket is third, where Search has Username; the rest keep Search's relative
        ' order.
        Dim results() As Object = Me.Invoke("SearchSSO", New Object() {sQuery, SubstanceName, Ticket, pHostname, SearchDomain, SearchType, MaxHitCount})
        ' The same single-String result as Search.
        Return CType(results(0),String)
    End Function
    
    ''' <summary>
    ''' Same seven arguments as SearchSSO, with the Ticket third.
    ''' </summary>
    Public Function BeginSearchSSO(ByVal sQuery As String, ByVal SubstanceName As String, ByVal Ticket As String, ByVal pHostname As String, ByVal SearchDomain As String, ByVal SearchType As String, ByVal MaxHitCount As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        ' MaxHitCount moves to index 6 here, one place earlier than in Search, because one Ticket
        ' replaces two credentials.
        Return Me.BeginInvoke("SearchSSO", New Object() {sQuery, SubstanceName, Ticket, pHostname, SearchDomain, SearchType, MaxHitCount}, callback, asyncState)
    End Function
    
    Public Function EndSearchSSO(ByVal asyncResult As System.IAsyncResult) As String
        ' Throws any fault before the Result is read.
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0),String)
    End Function
    
    Public Overloads Sub SearchSSOAsync(ByVal sQuery As String, ByVal SubstanceName As String, ByVal Ticket As String, ByVal pHostname As String, ByVal SearchDomain As String, ByVal SearchType As String, ByVal MaxHitCount As Integer)
        ' Short form with Nothing as userState.
        Me.SearchSSOAsync(sQuery, SubstanceName, Ticket, pHostname, SearchDomain, SearchType, MaxHitCount, Nothing)
    End Sub
    
    Public Overloads Sub SearchSSOAsync(ByVal sQuery As String, ByVal SubstanceName As String, ByVal Ticket As String, ByVal pHostname As String, ByVal SearchDomain As String, ByVal SearchType As String, ByVal MaxHitCount As Integer, ByVal userState As Object)
        ' Lazy creation of the delegate for SearchSSO.
        If (Me.SearchSSOOperationCompleted Is Nothing) Then
            Me.SearchSSOOperationCompleted = AddressOf Me.OnSearchSSOOperationCompleted
        End If
        ' Returns at once. SearchSSOCompleted reports the outcome, not SearchCompleted.
        Me.InvokeAsync("SearchSSO", New Object() {sQuery, SubstanceName, Ticket, pHostname, SearchDomain, SearchType, MaxHitCount}, Me.SearchSSOOperationCompleted, userState)
    End Sub
    
    Private Sub OnSearchSSOOperationCompleted(ByVal arg As Object)
        If (Not (Me.SearchSSOCompletedEvent) Is Nothing) Then
            ' Converts the completion object so its fields can be rewrapped.
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent SearchSSOCompleted(Me, New SearchSSOCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' Takes no credentials and no parameters.
    ''' </summary>
    <System.Web.Services.Protocols.SoapRpcMethodAttribute("http://lanvetec.com/COWSWebservice/action/COWSWebServiceMethods.GetSupplierList", RequestNamespace:="http://lanvetec.com/COWSWebservice/message/", ResponseNamespace:="http://lanvetec.com/COWSWebservice/message/")>  _
    Public Function GetSupplierList() As <System.Xml.Serialization.SoapElementAttribute("Result")> String
        ' New Object(-1) {} is a zero-length array: upper bound -1 gives 0 elements, which
        ' matches GetSupplierList taking no parameters. Passing Nothing in its place would not
        ' describe an empty argument list.
        Dim results() As Object = Me.Invoke("GetSupplierList", New Object(-1) {})
        ' The list comes back as one String. Any separation into suppliers is left to the caller.
        Return CType(results(0),String)
    End Function
    
    Public Function BeginGetSupplierList(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        ' This is the same empty argument array as the synchronous call. The element count
        ' must match the method's parameter count, here 0.
        Return Me.BeginInvoke("GetSupplierList", New Object(-1) {}, callback, asyncState)
    End Function
    
    Public Function EndGetSupplierList(ByVal asyncResult As System.IAsyncResult) As String
        ' Throws any fault before the Result is read.
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0),String)
    End Function
    
    Public Overloads Sub GetSupplierListAsync()
        ' Passing Nothing selects the userState overload, the only other form this method has.
        Me.GetSupplierListAsync(Nothing)
    End Sub
    
    Public Overloads Sub GetSupplierListAsync(ByVal userState As Object)
        ' Lazy creation of the delegate for GetSupplierList.
        If (Me.GetSupplierListOperationCompleted Is Nothing) Then
            Me.GetSupplierListOperationCompleted = AddressOf Me.OnGetSupplierListOperationCompleted
        End If
        ' Also passes an empty argument array, so only userState separates one supplier-list
        ' call from another.
        Me.InvokeAsync("GetSupplierList", New Object(-1) {}, Me.GetSupplierListOperationCompleted, userState)
    End Sub
    
    Private Sub OnGetSupplierListOperationCompleted(ByVal arg As Object)
        If (Not (Me.GetSupplierListCompletedEvent) Is Nothing) Then
            ' Converts the completion object so its fields can be rewrapped.
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent GetSupplierListCompleted(Me, New GetSupplierListCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' AmtConsumed and AmtConsumedVol are strings sent unchanged; this side does no numeric
    ''' parsing or unit conversion.
    ''' </summary>
    <System.Web.Services.Protocols.SoapRpcMethodAttribute("http://lanvetec.com/COWSWebservice/action/COWSWebServiceMethods.UpdateContainerAmount", RequestNamespace:="http://lanvetec.com/COWSWebservice/message/", ResponseNamespace:="http://lanvetec.com/COWSWebservice/message/")>  _
    Public Function UpdateContainerAmount(ByVal UserName As String, ByVal Password As String, ByVal Barcode As String, ByVal AmtConsumed As String, ByVal AmtConsumedVol As String) As <System.Xml.Serialization.SoapElementAttribute("Result")> String
        ' Order: user, password, barcode, mass amount, volume amount.
        Dim results() As Object = Me.Invoke("UpdateContainerAmount", New Object() {UserName, Password, Barcode, AmtConsumed, AmtConsumedVol})
        ' The Result string of the amount update, returned unchanged.
        Return CType(results(0),String)
    End Function
    
    ''' <summary>
    ''' Same five arguments as UpdateContainerAmount.
    ''' </summary>
    Public Function BeginUpdateContainerAmount(ByVal UserName As String, ByVal Password As String, ByVal Barcode As String, ByVal AmtConsumed As String, ByVal AmtConsumedVol As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        ' The two amounts stay at indexes 3 and 4. Swapping them would send the mass value as the
        ' volume value.
        Return Me.BeginInvoke("UpdateContainerAmount", New Object() {UserName, Password, Barcode, AmtConsumed, AmtConsumedVol}, callback, asyncState)
    End Function
    
    Public Function EndUpdateContainerAmount(ByVal asyncResult As System.IAsyncResult) As String
        ' Throws any fault before the Result is read.
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0),String)
    End Function
    
    Public Overloads Sub UpdateContainerAmountAsync(ByVal UserName As String, ByVal Password As String, ByVal Barcode As String, ByVal AmtConsumed As String, ByVal AmtConsumedVol As String)
        ' Short form with Nothing as userState.
        Me.UpdateContainerAmountAsync(UserName, Password, Barcode, AmtConsumed, AmtConsumedVol, Nothing)
    End Sub
    
    Public Overloads Sub UpdateContainerAmountAsync(ByVal UserName As String, ByVal Password As String, ByVal Barcode As String, ByVal AmtConsumed As String, ByVal AmtConsumedVol As String, ByVal userState As Object)
        ' Lazy creation of the delegate for UpdateContainerAmount.
        If (Me.UpdateContainerAmountOperationCompleted Is Nothing) Then
            Me.UpdateContainerAmountOperationCompleted = AddressOf Me.OnUpdateContainerAmountOperationCompleted
        End If
        ' Returns at once. UpdateContainerAmountCompleted reports the outcome.
        Me.InvokeAsync("UpdateContainerAmount", New Object() {UserName, Password, Barcode, AmtConsumed, AmtConsumedVol}, Me.UpdateContainerAmountOperationCompleted, userState)
    End Sub
    
    Private Sub OnUpdateContainerAmountOperationCompleted(ByVal arg As Object)
        If (Not (Me.UpdateContainerAmountCompletedEvent) Is Nothing) Then
            ' Converts the completion object so its fields can be rewrapped.
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent UpdateContainerAmountCompleted(Me, New UpdateContainerAmountCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' The SSO form of UpdateContainerAmount: Ticket first, then barcode and both amounts as
    ''' text.
    ''' </summary>
    <System.Web.Services.Protocols.SoapRpcMethodAttribute("http://lanvetec.com/COWSWebservice/action/COWSWebServiceMethods.UpdateContainerAmountSSO", RequestNamespace:="http://lanvetec.com/COWSWebservice/message/", ResponseNamespace:="http://lanvetec.com/COWSWebservice/message/")>  _
    Public Function UpdateContainerAmountSSO(ByVal Ticket As String, ByVal Barcode As String, ByVal AmtConsumed As String, ByVal AmtConsumedVol As String) As <System.Xml.Serialization.SoapElementAttribute("Result")> String
        ' Four arguments: Ticket, barcode, then the mass and volume amounts as text.
        Dim results() As Object = Me.Invoke("UpdateContainerAmountSSO", New Object() {Ticket, Barcode, AmtConsumed, AmtConsumedVol})
        ' The Result string of the amount update, or Nothing if the reply's Result was nil.
        Return CType(results(0),String)
    End Function
    
    ''' <summary>
    ''' Same four arguments as UpdateContainerAmountSSO.
    ''' </summary>
    Public Function BeginUpdateContainerAmountSSO(ByVal Ticket As String, ByVal Barcode As String, ByVal AmtConsumed As String, ByVal AmtConsumedVol As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("UpdateContainerAmountSSO", New Object() {Ticket, Barcode, AmtConsumed, AmtConsumedVol}, callback, asyncState)
    End Function
    
    Public Function EndUpdateContainerAmountSSO(ByVal asyncResult As System.IAsyncResult) As String
        ' Throws any fault before the Result is read.
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0),String)
    End Function
    
    Public Overloads Sub UpdateContainerAmountSSOAsync(ByVal Ticket As String, ByVal Barcode As String, ByVal AmtConsumed As String, ByVal AmtConsumedVol As String)
        ' Short form with Nothing as userState.
        Me.UpdateContainerAmountSSOAsync(Ticket, Barcode, AmtConsumed, AmtConsumedVol, Nothing)
    End Sub
    
    Public Overloads Sub UpdateContainerAmountSSOAsync(ByVal Ticket As String, ByVal Barcode As String, ByVal AmtConsumed As String, ByVal AmtConsumedVol As String, ByVal userState As Object)
        ' Lazy creation of the delegate for the ticket-based amount update.
        If (Me.UpdateContainerAmountSSOOperationCompleted Is Nothing) Then
            Me.UpdateContainerAmountSSOOperationCompleted = AddressOf Me.OnUpdateContainerAmountSSOOperationCompleted
        End If
        ' Returns at once. UpdateContainerAmountSSOCompleted reports the outcome.
        Me.InvokeAsync("UpdateContainerAmountSSO", New Object() {Ticket, Barcode, AmtConsumed, AmtConsumedVol}, Me.UpdateContainerAmountSSOOperationCompleted, userState)
    End Sub
    
    Private Sub OnUpdateContainerAmountSSOOperationCompleted(ByVal arg As Object)
        If (Not (Me.UpdateContainerAmountSSOCompletedEvent) Is Nothing) Then
            ' Converts the completion object so its fields can be rewrapped.
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent UpdateContainerAmountSSOCompleted(Me, New UpdateContainerAmountSSOCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' Column names the field to read. The single value comes back as one string.
    ''' </summary>
    <System.Web.Services.Protocols.SoapRpcMethodAttribute("http://lanvetec.com/COWSWebservice/action/COWSWebServiceMethods.GetContDataFromBarcode", RequestNamespace:="http://lanvetec.com/COWSWebservice/message/", ResponseNamespace:="http://lanvetec.com/COWSWebservice/message/")>  _
    Public Function GetContDataFromBarcode(ByVal UserName As String, ByVal Password As String, ByVal Barcode As String, ByVal Column As String) As <System.Xml.Serialization.SoapElementAttribute("Result")> String
        ' Four arguments: user, password, barcode, then the column name.
        Dim results() As Object = Me.Invoke("GetContDataFromBarcode", New Object() {UserName, Password, Barcode, Column})
        ' The requested field's value as a String, or Nothing if the reply's Result was nil.
        Return CType(results(0),String)
    End Function
    
    ''' <summary>
    ''' Same four arguments as GetContDataFromBarcode.
    ''' </summary>
    Public Function BeginGetContDataFromBarcode(ByVal UserName As String, ByVal Password As String, ByVal Barcode As String, ByVal Column As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("GetContDataFromBarcode", New Object() {UserName, Password, Barcode, Column}, callback, asyncState)
    End Function
    
    Public Function EndGetContDataFromBarcode(ByVal asyncResult As System.IAsyncResult) As String
        ' Throws any fault before the Result is read.
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0),String)
    End Function
    
    Public Overloads Sub GetContDataFromBarcodeAsync(ByVal UserName As String, ByVal Password As String, ByVal Barcode As String, ByVal Column As String)
        ' Short form with Nothing as userState.
        Me.GetContDataFromBarcodeAsync(UserName, Password, Barcode, Column, Nothing)
    End Sub
    
    Public Overloads Sub GetContDataFromBarcodeAsync(ByVal UserName As String, ByVal Password As String, ByVal Barcode As String, ByVal Column As String, ByVal userState As Object)
        ' Lazy creation of the delegate for GetContDataFromBarcode.
        If (Me.GetContDataFromBarcodeOperationCompleted Is Nothing) Then
            Me.GetContDataFromBarcodeOperationCompleted = AddressOf Me.OnGetContDataFromBarcodeOperationCompleted
        End If
        ' Returns at once. GetContDataFromBarcodeCompleted reports the outcome.
        Me.InvokeAsync("GetContDataFromBarcode", New Object() {UserName, Password, Barcode, Column}, Me.GetContDataFromBarcodeOperationCompleted, userState)
    End Sub
    
    Private Sub OnGetContDataFromBarcodeOperationCompleted(ByVal arg As Object)
        If (Not (Me.GetContDataFromBarcodeCompletedEvent) Is Nothing) Then
            ' Converts the completion object so its fields can be rewrapped.
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent GetContDataFromBarcodeCompleted(Me, New GetContDataFromBarcodeCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' The Ticket replaces the credentials; Barcode and Column keep the same order.
    ''' </summary>
    <System.Web.Services.Protocols.SoapRpcMethodAttribute("http://lanvetec.com/COWSWebservice/action/COWSWebServiceMethods.GetContDataFromBarcodeSSO", RequestNamespace:="http://lanvetec.com/COWSWebservice/message/", ResponseNamespace:="http://lanvetec.com/COWSWebservice/message/")>  _
    Public Function GetContDataFromBarcodeSSO(ByVal Ticket As String, ByVal Barcode As String, ByVal Column As String) As <System.Xml.Serialization.SoapElementAttribute("Result")> String
        ' Three arguments, Ticket first, then barcode and column.
        Dim results() As Object = Me.Invoke("GetContDataFromBarcodeSSO", New Object() {Ticket, Barcode, Column})
        ' The requested field's value as a String.
        Return CType(results(0),String)
    End Function
    
    ''' <summary>
    ''' Same three arguments as GetContDataFromBarcodeSSO.
    ''' </summary>
    Public Function BeginGetContDataFromBarcodeSSO(ByVal Ticket As String, ByVal Barcode As String, ByVal Column As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("GetContDataFromBarcodeSSO", New Object() {Ticket, Barcode, Column}, callback, asyncState)
    End Function
    
    Public Function EndGetContDataFromBarcodeSSO(ByVal asyncResult As System.IAsyncResult) As String
        ' Throws any fault before the Result is read.
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0),String)
    End Function
    
    Public Overloads Sub GetContDataFromBarcodeSSOAsync(ByVal Ticket As String, ByVal Barcode As String, ByVal Column As String)
        ' Short form with Nothing as userState.
        Me.GetContDataFromBarcodeSSOAsync(Ticket, Barcode, Column, Nothing)
    End Sub
    
    Public Overloads Sub GetContDataFromBarcodeSSOAsync(ByVal Ticket As String, ByVal Barcode As String, ByVal Column As String, ByVal userState As Object)
        ' Lazy creation of the delegate for the ticket-based field read.
        If (Me.GetContDataFromBarcodeSSOOperationCompleted Is Nothing) Then
            Me.GetContDataFromBarcodeSSOOperationCompleted = AddressOf Me.OnGetContDataFromBarcodeSSOOperationCompleted
        End If
        ' Returns at once. GetContDataFromBarcodeSSOCompleted reports the outcome.
        Me.InvokeAsync("GetContDataFromBarcodeSSO", New Object() {Ticket, Barcode, Column}, Me.GetContDataFromBarcodeSSOOperationCompleted, userState)
    End Sub
    
    Private Sub OnGetContDataFromBarcodeSSOOperationCompleted(ByVal arg As Object)
        If (Not (Me.GetContDataFromBarcodeSSOCompletedEvent) Is Nothing) Then
            ' Converts the completion object so its fields can be rewrapped.
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent GetContDataFromBarcodeSSOCompleted(Me, New GetContDataFromBarcodeSSOCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' Same inputs as GetContDataFromBarcode, but the Result is a String array.
    ''' </summary>
    <System.Web.Services.Protocols.SoapRpcMethodAttribute("http://lanvetec.com/COWSWebservice/action/COWSWebServiceMethods.GetContDataFromBarcodeProc", RequestNamespace:="http://lanvetec.com/COWSWebservice/message/", ResponseNamespace:="http://lanvetec.com/COWSWebservice/message/")>  _
    Public Function GetContDataFromBarcodeProc(ByVal UserName As String, ByVal Password As String, ByVal Barcode As String, ByVal Column As String) As <System.Xml.Serialization.SoapElementAttribute("Result")> String()
        ' The request is identical to GetContDataFromBarcode's apart from the operation name. Only
        ' the reply type differs.
        Dim results() As Object = Me.Invoke("GetContDataFromBarcodeProc", New Object() {UserName, Password, Barcode, Column})
        ' Nothing when the Result is nil; callers must test before reading elements.
        Return CType(results(0),String())
    End Function
    
    ''' <summary>
    ''' Same four arguments as GetContDataFromBarcodeProc.
    ''' </summary>
    Public Function BeginGetContDataFromBarcodeProc(ByVal UserName As String, ByVal Password As String, ByVal Barcode As String, ByVal Column As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("GetContDataFromBarcodeProc", New Object() {UserName, Password, Barcode, Column}, callback, asyncState)
    End Function
    
    Public Function EndGetContDataFromBarcodeProc(ByVal asyncResult As System.IAsyncResult) As String()
        ' Throws any fault before the array cast.
        Dim results() As Object = Me.EndInvoke(asyncResult)
        ' Any element type other than String fails this cast with InvalidCastException, the same
        ' as in the synchronous form.
        Return CType(results(0),String())
    End Function
    
    Public Overloads Sub GetContDataFromBarcodeProcAsync(ByVal UserName As String, ByVal Password As String, ByVal Barcode As String, ByVal Column As String)
        ' Short form with Nothing as userState.
        Me.GetContDataFromBarcodeProcAsync(UserName, Password, Barcode, Column, Nothing)
    End Sub
    
    Public Overloads Sub GetContDataFromBarcodeProcAsync(ByVal UserName As String, ByVal Password As String, ByVal Barcode As String, ByVal Column As String, ByVal userState As Object)
        ' Lazy creation of the delegate for the array-returning field read.
        If (Me.GetContDataFromBarcodeProcOperationCompleted Is Nothing) Then
            Me.GetContDataFromBarcodeProcOperationCompleted = AddressOf Me.OnGetContDataFromBarcodeProcOperationCompleted
        End If
        ' Returns at once. The String array arrives inside the results array given to
        ' GetContDataFromBarcodeProcCompleted.
        Me.InvokeAsync("GetContDataFromBarcodeProc", New Object() {UserName, Password, Barcode, Column}, Me.GetContDataFromBarcodeProcOperationCompleted, userState)
    End Sub
    
    Private Sub OnGetContDataFromBarcodeProcOperationCompleted(ByVal arg As Object)
        If (Not (Me.GetContDataFromBarcodeProcCompletedEvent) Is Nothing) Then
            ' Converts the completion object so its raw results can be handed on.
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent GetContDataFromBarcodeProcCompleted(Me, New GetContDataFromBarcodeProcCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' p1 is sent under that exact name as the third argument.
    ''' </summary>
    <System.Web.Services.Protocols.SoapRpcMethodAttribute("http://lanvetec.com/COWSWebservice/action/COWSWebServiceMethods.HelloWorld", RequestNamespace:="http://lanvetec.com/COWSWebservice/message/", ResponseNamespace:="http://lanvetec.com/COWSWebservice/message/")>  _
    Public Function HelloWorld(ByVal UserName As String, ByVal Password As String, ByVal p1 As String) As <System.Xml.Serialization.SoapElementAttribute("Result")> String
        ' Three arguments in user, password, p1 order.
        Dim results() As Object = Me.Invoke("HelloWorld", New Object() {UserName, Password, p1})
        ' The Result string, or Nothing if the reply's Result was nil.
        Return CType(results(0),String)
    End Function
    
    ''' <summary>
    ''' Same three arguments as HelloWorld.
    ''' </summary>
    Public Function BeginHelloWorld(ByVal UserName As String, ByVal Password As String, ByVal p1 As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("HelloWorld", New Object() {UserName, Password, p1}, callback, asyncState)
    End Function
    
    Public Function EndHelloWorld(ByVal asyncResult As System.IAsyncResult) As String
        ' Throws any fault before the Result is read.
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0),String)
    End Function
    
    Public Overloads Sub HelloWorldAsync(ByVal UserName As String, ByVal Password As String, ByVal p1 As String)
        ' Short form with Nothing as userState.
        Me.HelloWorldAsync(UserName, Password, p1, Nothing)
    End Sub
    
    Public Overloads Sub HelloWorldAsync(ByVal UserName As String, ByVal Password As String, ByVal p1 As String, ByVal userState As Object)
        ' Lazy creation of the delegate for HelloWorld.
        If (Me.HelloWorldOperationCompleted Is Nothing) Then
            Me.HelloWorldOperationCompleted = AddressOf Me.OnHelloWorldOperationCompleted
        End If
        ' Returns at once. HelloWorldCompleted reports the outcome.
        Me.InvokeAsync("HelloWorld", New Object() {UserName, Password, p1}, Me.HelloWorldOperationCompleted, userState)
    End Sub
    
    ''' <summary>
    ''' Dropped when HelloWorldCompleted has no handler, like every completion here.
    ''' </summary>
    Private Sub OnHelloWorldOperationCompleted(ByVal arg As Object)
        If (Not (Me.HelloWorldCompletedEvent) Is Nothing) Then
            ' Converts the completion object so its fields can be rewrapped.
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent HelloWorldCompleted(Me, New HelloWorldCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' The base class declares CancelAsync Protected; Shadows with Public lets callers reach it
    ''' on this proxy. userState must be the same object given to the ...Async call being
    ''' cancelled.
    ''' </summary>
    Public Shadows Sub CancelAsync(ByVal userState As Object)
        ' Forwards unchanged. The base class finds the pending ...Async call by this object, and
        ' that operation's ...Completed event then reports Cancelled as True. Calls started with
        ' Begin methods are not found this way.
        MyBase.CancelAsync(userState)
    End Sub
End Class
