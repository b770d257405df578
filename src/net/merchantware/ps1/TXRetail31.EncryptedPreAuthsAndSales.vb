Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace net.merchantware.ps1
    
    Partial Public Class TXRetail31
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        '''<remarks/>
        Public Overloads Sub IssueEncryptedPreAuthMagensa10Async(ByVal strName As String, ByVal strSiteId As String, ByVal strKey As String, ByVal strOrderNumber As String, ByVal strAmount As String, ByVal strEncTrack1 As String, ByVal strEncTrack2 As String, ByVal strEncTrack3 As String, ByVal strKSN As String, ByVal strMPData As String, ByVal strMPStatus As String, ByVal strCardHolder As String, ByVal strAllowDuplicates As String, ByVal strRegisterNum As String, ByVal strTransactionId As String, ByVal strEntryMode As String)
            ' Passes Nothing as userState, so the completion handler receives Nothing in
            ' UserState. A caller that starts several of these at once must tell the replies apart
            ' some other way.
            Me.IssueEncryptedPreAuthMagensa10Async(strName, strSiteId, strKey, strOrderNumber, strAmount, strEncTrack1, strEncTrack2, strEncTrack3, strKSN, strMPData, strMPStatus, strCardHolder, strAllowDuplicates, strRegisterNum, strTransactionId, strEntryMode, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub IssueEncryptedPreAuthMagensa10Async(ByVal strName As String, ByVal strSiteId As String, ByVal strKey As String, ByVal strOrderNumber As String, ByVal strAmount As String, ByVal strEncTrack1 As String, ByVal strEncTrack2 As String, ByVal strEncTrack3 As String, ByVal strKSN As String, ByVal strMPData As String, ByVal strMPStatus As String, ByVal strCardHolder As String, ByVal strAllowDuplicates As String, ByVal strRegisterNum As String, ByVal strTransactionId As String, ByVal strEntryMode As String, ByVal userState As Object)
            ' Checked on every call, but only the first background call on this instance creates
            ' the delegate; later calls reuse it.
            If (Me.IssueEncryptedPreAuthMagensa10OperationCompleted Is Nothing) Then
                ' Binding to the private handler instead of raising the event directly lets the
                ' base class post completion through the synchronization context captured at
                ' start. In Windows Forms, the handler therefore runs on the thread that began the
                ' call, usually the UI thread.
                Me.IssueEncryptedPreAuthMagensa10OperationCompleted = AddressOf Me.OnIssueEncryptedPreAuthMagensa10OperationCompleted
            End If
            ' Returns at once without waiting for the reply. The base class looks up the operation
            ' by this name string, so it must match exactly. The 16 values go in parameter order,
            ' strName at index 0 through strEntryMode at index 15; reordering them would send
            ' values under the wrong element names.
            Me.InvokeAsync("IssueEncryptedPreAuthMagensa10", New Object() {strName, strSiteId, strKey, strOrderNumber, strAmount, strEncTrack1, strEncTrack2, strEncTrack3, strKSN, strMPData, strMPStatus, strCardHolder, strAllowDuplicates, strRegisterNum, strTransactionId, strEntryMode}, Me.IssueEncryptedPreAuthMagensa10OperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Receives the posted completion for every IssueEncryptedPreAuthMagensa10 background call
        ''' and converts it into the public event.
        ''' </summary>
        Private Sub OnIssueEncryptedPreAuthMagensa10OperationCompleted(ByVal arg As Object)
            ' The event's hidden backing field is Nothing while no handler is attached. In that
            ' case the reply, including any error, is dropped without notice, so handlers must be
            ' attached before the call is started.
            If (Not (Me.IssueEncryptedPreAuthMagensa10CompletedEvent) Is Nothing) Then
                ' The base class posts its InvokeCompletedEventArgs as the callback argument,
                ' which is why the plain Object can be cast here.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Error carries a transport or SOAP fault, and Cancelled reports cancellation of
                ' this call. Both pass through unchanged, together with the raw Results array and
                ' the caller's userState.
                RaiseEvent IssueEncryptedPreAuthMagensa10Completed(Me, New IssueEncryptedPreAuthMagensa10CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://merchantwarehouse.com/MerchantWARE/Client3_1/TransactionRetail/IssueEnc"& _ 
            "ryptedPreAuthMagensa20", RequestNamespace:="http://merchantwarehouse.com/MerchantWARE/Client3_1/TransactionRetail", ResponseNamespace:="http://merchantwarehouse.com/MerchantWARE/Client3_1/TransactionRetail", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function IssueEncryptedPreAuthMagensa20(ByVal strName As String, ByVal strSiteId As String, ByVal strKey As String, ByVal strOrderNumber As String, ByVal strAmount As String, ByVal strMaskTrack1 As String, ByVal strMaskTrack2 As String, ByVal strMaskTrack3 As String, ByVal strDeviceSN As String, ByVal strAllowDuplicates As String, ByVal strRegisterNum As String, ByVal strTransactionId As String, ByVal strEntryMode As String) As RetailTransactionStatusInfo2
            ' Blocks until the server replies or the client's Timeout elapses. A SOAP fault
            ' surfaces as a SoapException and a network failure or timeout as a WebException;
            ' called from the UI thread, the form freezes until then. The 13 values run from
            ' strName at index 0 to strEntryMode at index 12.
            Dim results() As Object = Me.Invoke("IssueEncryptedPreAuthMagensa20", New Object() {strName, strSiteId, strKey, strOrderNumber, strAmount, strMaskTrack1, strMaskTrack2, strMaskTrack3, strDeviceSN, strAllowDuplicates, strRegisterNum, strTransactionId, strEntryMode})
            ' results(0) holds the return value; with no ByRef parameters, it is the only element.
            ' If the reply has no result element, CType of Nothing yields Nothing, so callers must
            ' check before reading fields.
            Return CType(results(0),RetailTransactionStatusInfo2)
        End Function
        
        '''<remarks/>
        Public Overloads Sub IssueEncryptedPreAuthMagensa20Async(ByVal strName As String, ByVal strSiteId As String, ByVal strKey As String, ByVal strOrderNumber As String, ByVal strAmount As String, ByVal strMaskTrack1 As String, ByVal strMaskTrack2 As String, ByVal strMaskTrack3 As String, ByVal strDeviceSN As String, ByVal strAllowDuplicates As String, ByVal strRegisterNum As String, ByVal strTransactionId As String, ByVal strEntryMode As String)
            ' Convenience overload that forwards with a Nothing userState; the reply still arrives
            ' only through IssueEncryptedPreAuthMagensa20Completed.
            Me.IssueEncryptedPreAuthMagensa20Async(strName, strSiteId, strKey, strOrderNumber, strAmount, strMaskTrack1, strMaskTrack2, strMaskTrack3, strDeviceSN, strAllowDuplicates, strRegisterNum, strTransactionId, strEntryMode, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub IssueEncryptedPreAuthMagensa20Async(ByVal strName As String, ByVal strSiteId As String, ByVal strKey As String, ByVal strOrderNumber As String, ByVal strAmount As String, ByVal strMaskTrack1 As String, ByVal strMaskTrack2 As String, ByVal strMaskTrack3 As String, ByVal strDeviceSN As String, ByVal strAllowDuplicates As String, ByVal strRegisterNum As String, ByVal strTransactionId As String, ByVal strEntryMode As String, ByVal userState As Object)
            ' Lazy creation of the delegate means the first background call pays for it and every
            ' later one reuses it.
            If (Me.IssueEncryptedPreAuthMagensa20OperationCompleted Is Nothing) Then
                ' The handler is a private method of this instance, so the delegate keeps the
                ' client alive while calls are pending.
                Me.IssueEncryptedPreAuthMagensa20OperationCompleted = AddressOf Me.OnIssueEncryptedPreAuthMagensa20OperationCompleted
            End If
            ' Uses the same 13-value order as the blocking IssueEncryptedPreAuthMagensa20: the
            ' masked track strings at indexes 5 to 7, then strDeviceSN at 8. The userState travels
            ' with the call and comes back in the event args unchanged.
            Me.InvokeAsync("IssueEncryptedPreAuthMagensa20", New Object() {strName, strSiteId, strKey, strOrderNumber, strAmount, strMaskTrack1, strMaskTrack2, strMaskTrack3, strDeviceSN, strAllowDuplicates, strRegisterNum, strTransactionId, strEntryMode}, Me.IssueEncryptedPreAuthMagensa20OperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Handler for IssueEncryptedPreAuthMagensa20 completions; it runs once per background
        ''' call, on the context captured when the call began.
        ''' </summary>
        Private Sub OnIssueEncryptedPreAuthMagensa20OperationCompleted(ByVal arg As Object)
            ' Skips all work when nobody listens. With no subscriber, a failed call is silently
            ' lost as well as a successful one.
            If (Not (Me.IssueEncryptedPreAuthMagensa20CompletedEvent) Is Nothing) Then
                ' The cast relies on the argument posted by InvokeAsync; invoking this handler
                ' with any other object would throw InvalidCastException.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The operation-specific args object receives Results whole and decides how it
                ' exposes the reply to subscribers.
                RaiseEvent IssueEncryptedPreAuthMagensa20Completed(Me, New IssueEncryptedPreAuthMagensa20CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://merchantwarehouse.com/MerchantWARE/Client3_1/TransactionRetail/IssueEnc"& _ 
            "ryptedPreAuthMagTek10", RequestNamespace:="http://merchantwarehouse.com/MerchantWARE/Client3_1/TransactionRetail", ResponseNamespace:="http://merchantwarehouse.com/MerchantWARE/Client3_1/TransactionRetail", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function IssueEncryptedPreAuthMagTek10(ByVal strName As String, ByVal strSiteId As String, ByVal strKey As String, ByVal strOrderNumber As String, ByVal strAmount As String, ByVal strEncTrack1 As String, ByVal strEncTrack2 As String, ByVal strEncTrack3 As String, ByVal strKSN As String, ByVal strMPData As String, ByVal strMPStatus As String, ByVal strCardHolder As String, ByVal strAllowDuplicates As String, ByVal strRegisterNum As String, ByVal strTransactionId As String, ByVal strEntryMode As String) As RetailTransactionStatusInfo2
            ' With Wrapped style, the 16 values become child elements of one request element named
            ' after the operation. Literal use serializes them by schema, without SOAP encoding
            ' type attributes. As in the Magensa10 calls, the three encrypted tracks sit at
            ' indexes 5 to 7 and strKSN at 8.
            Dim results() As Object = Me.Invoke("IssueEncryptedPreAuthMagTek10", New Object() {strName, strSiteId, strKey, strOrderNumber, strAmount, strEncTrack1, strEncTrack2, strEncTrack3, strKSN, strMPData, strMPStatus, strCardHolder, strAllowDuplicates, strRegisterNum, strTransactionId, strEntryMode})
            ' A missing result element gives Nothing here, not an exception, so a Nothing return
            ' is distinct from a fault, which throws during Invoke.
            Return CType(results(0),RetailTransactionStatusInfo2)
        End Function
        
        '''<remarks/>
        Public Overloads Sub IssueEncryptedPreAuthMagTek10Async(ByVal strName As String, ByVal strSiteId As String, ByVal strKey As String, ByVal strOrderNumber As String, ByVal strAmount As String, ByVal strEncTrack1 As String, ByVal strEncTrack2 As String, ByVal strEncTrack3 As String, ByVal strKSN As String, ByVal strMPData As String, ByVal strMPStatus As String, ByVal strCardHolder As String, ByVal strAllowDuplicates As String, ByVal strRegisterNum As String, ByVal strTransactionId As String, ByVal strEntryMode As String)
            ' Forwards to the full overload with Nothing as userState; all 16 card and order
            ' values pass through untouched.
            Me.IssueEncryptedPreAuthMagTek10Async(strName, strSiteId, strKey, strOrderNumber, strAmount, strEncTrack1, strEncTrack2, strEncTrack3, strKSN, strMPData, strMPStatus, strCardHolder, strAllowDuplicates, strRegisterNum, strTransactionId, strEntryMode, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub IssueEncryptedPreAuthMagTek10Async(ByVal strName As String, ByVal strSiteId As String, ByVal strKey As String, ByVal strOrderNumber As String, ByVal strAmount As String, ByVal strEncTrack1 As String, ByVal strEncTrack2 As String, ByVal strEncTrack3 As String, ByVal strKSN As String, ByVal strMPData As String, ByVal strMPStatus As String, ByVal strCardHolder As String, ByVal strAllowDuplicates As String, ByVal strRegisterNum As String, ByVal strTransactionId As String, ByVal strEntryMode As String, ByVal userState As Object)
            ' A Nothing field means no background IssueEncryptedPreAuthMagTek10 call has been made
            ' on this instance yet.
            If (Me.IssueEncryptedPreAuthMagTek10OperationCompleted Is Nothing) Then
                ' Once assigned, the field is never reset, so the same delegate instance is handed
                ' to every later InvokeAsync for this operation.
                Me.IssueEncryptedPreAuthMagTek10OperationCompleted = AddressOf Me.OnIssueEncryptedPreAuthMagTek10OperationCompleted
            End If
            ' Returns before the request is sent; any failure, including a timeout, is reported
            ' later through the event's Error rather than thrown here.
            Me.InvokeAsync("IssueEncryptedPreAuthMagTek10", New Object() {strName, strSiteId, strKey, strOrderNumber, strAmount, strEncTrack1, strEncTrack2, strEncTrack3, strKSN, strMPData, strMPStatus, strCardHolder, strAllowDuplicates, strRegisterNum, strTransactionId, strEntryMode}, Me.IssueEncryptedPreAuthMagTek10OperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Turns the base class completion for IssueEncryptedPreAuthMagTek10 into the public event;
        ''' it is reached only through the callback field above.
        ''' </summary>
        Private Sub OnIssueEncryptedPreAuthMagTek10OperationCompleted(ByVal arg As Object)
            ' The event is raised only when at least one handler is attached; zero subscribers
            ' means the reply is discarded.
            If (Not (Me.IssueEncryptedPreAuthMagTek10CompletedEvent) Is Nothing) Then
                ' The posted argument carries Results, Error, Cancelled and UserState, which are
                ' read below.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises the event with this client as sender, so one handler can serve several
                ' client instances and tell them apart.
                RaiseEvent IssueEncryptedPreAuthMagTek10Completed(Me, New IssueEncryptedPreAuthMagTek10CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://merchantwarehouse.com/MerchantWARE/Client3_1/TransactionRetail/IssueEnc"& _ 
            "ryptedPreAuthMagTek20", RequestNamespace:="http://merchantwarehouse.com/MerchantWARE/Client3_1/TransactionRetail", ResponseNamespace:="http://merchantwarehouse.com/MerchantWARE/Client3_1/TransactionRetail", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function IssueEncryptedPreAuthMagTek20(ByVal strName As String, ByVal strSiteId As String, ByVal strKey As String, ByVal strOrderNumber As String, ByVal strAmount As String, ByVal strMaskTrack1 As String, ByVal strMaskTrack2 As String, ByVal strMaskTrack3 As String, ByVal strDeviceSN As String, ByVal strAllowDuplicates As String, ByVal strRegisterNum As String, ByVal strTransactionId As String, ByVal strEntryMode As String) As RetailTransactionStatusInfo2
            ' Sends the 13 values in declared order and waits for the reply. strAllowDuplicates
            ' and strAmount are passed as text exactly as given; any formatting must be done by
            ' the caller.
            Dim results() As Object = Me.Invoke("IssueEncryptedPreAuthMagTek20", New Object() {strName, strSiteId, strKey, strOrderNumber, strAmount, strMaskTrack1, strMaskTrack2, strMaskTrack3, strDeviceSN, strAllowDuplicates, strRegisterNum, strTransactionId, strEntryMode})
            ' Only the first reply value is used. A Nothing result must be handled by the caller,
            ' because reading its members would throw NullReferenceException.
            Return CType(results(0),RetailTransactionStatusInfo2)
        End Function
        
        '''<remarks/>
        Public Overloads Sub IssueEncryptedPreAuthMagTek20Async(ByVal strName As String, ByVal strSiteId As String, ByVal strKey As String, ByVal strOrderNumber As String, ByVal strAmount As String, ByVal strMaskTrack1 As String, ByVal strMaskTrack2 As String, ByVal strMaskTrack3 As String, ByVal strDeviceSN As String, ByVal strAllowDuplicates As String, ByVal strRegisterNum As String, ByVal strTransactionId As String, ByVal strEntryMode As String)
            ' Short overload for callers that do not need to match replies to requests; it
            ' supplies Nothing as userState.
            Me.IssueEncryptedPreAuthMagTek20Async(strName, strSiteId, strKey, strOrderNumber, strAmount, strMaskTrack1, strMaskTrack2, strMaskTrack3, strDeviceSN, strAllowDuplicates, strRegisterNum, strTransactionId, strEntryMode, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub IssueEncryptedPreAuthMagTek20Async(ByVal strName As String, ByVal strSiteId As String, ByVal strKey As String, ByVal strOrderNumber As String, ByVal strAmount As String, ByVal strMaskTrack1 As String, ByVal strMaskTrack2 As String, ByVal strMaskTrack3 As String, ByVal strDeviceSN As String, ByVal strAllowDuplicates As String, ByVal strRegisterNum As String, ByVal strTransactionId As String, ByVal strEntryMode As String, ByVal userState As Object)
            ' Lazy setup shared by every IssueEncryptedPreAuthMagTek20Async call on this instance;
            ' the check costs one comparison after the first call.
            If (Me.IssueEncryptedPreAuthMagTek20OperationCompleted Is Nothing) Then
                ' Points the callback at the private handler, which is what turns the base class
                ' completion into the public event.
                Me.IssueEncryptedPreAuthMagTek20OperationCompleted = AddressOf Me.OnIssueEncryptedPreAuthMagTek20OperationCompleted
            End If
            ' The name string here, the blocking method name and the array order must all agree.
            ' Renaming one without the others breaks the call at run time, not at compile time.
            Me.InvokeAsync("IssueEncryptedPreAuthMagTek20", New Object() {strName, strSiteId, strKey, strOrderNumber, strAmount, strMaskTrack1, strMaskTrack2, strMaskTrack3, strDeviceSN, strAllowDuplicates, strRegisterNum, strTransactionId, strEntryMode}, Me.IssueEncryptedPreAuthMagTek20OperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs once per completed IssueEncryptedPreAuthMagTek20 background call, including calls
        ''' that failed or were cancelled.
        ''' </summary>
        Private Sub OnIssueEncryptedPreAuthMagTek20OperationCompleted(ByVal arg As Object)
            ' Reading the hidden event field avoids building event args when nothing is
            ' subscribed.
            If (Not (Me.IssueEncryptedPreAuthMagTek20CompletedEvent) Is Nothing) Then
                ' The cast always targets InvokeCompletedEventArgs, because that is what
                ' InvokeAsync posts for calls it started.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Subscribers should check Error and Cancelled before using the reply, since the
                ' raw Results are passed on in every case.
                RaiseEvent IssueEncryptedPreAuthMagTek20Completed(Me, New IssueEncryptedPreAuthMagTek20CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://merchantwarehouse.com/MerchantWARE/Client3_1/TransactionRetail/IssueEnc"& _ 
            "ryptedSaleIdTech", RequestNamespace:="http://merchantwarehouse.com/MerchantWARE/Client3_1/TransactionRetail", ResponseNamespace:="http://merchantwarehouse.com/MerchantWARE/Client3_1/TransactionRetail", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function IssueEncryptedSaleIdTech(ByVal strName As String, ByVal strSiteId As String, ByVal strKey As String, ByVal strOrderNumber As String, ByVal strAmount As String, ByVal strEncTrack As String, ByVal strDeviceSN As String, ByVal strKSN As String, ByVal strAllowDuplicates As String, ByVal strRegisterNum As String, ByVal strTransactionId As String, ByVal strEntryMode As String) As RetailTransactionStatusInfo2
            ' Takes 12 values. strEncTrack at index 5 is a single track string, unlike the
            ' three-track operations, and strKSN at index 7 follows strDeviceSN at 6. With Literal
            ' serialization, a Nothing string is left out of the request rather than sent as empty
            ' text.
            Dim results() As Object = Me.Invoke("IssueEncryptedSaleIdTech", New Object() {strName, strSiteId, strKey, strOrderNumber, strAmount, strEncTrack, strDeviceSN, strKSN, strAllowDuplicates, strRegisterNum, strTransactionId, strEntryMode})
            ' Returns the cast first reply value, or Nothing when the reply carries no result.
            Return CType(results(0),RetailTransactionStatusInfo2)
        End Function
        
        '''<remarks/>
        Public Overloads Sub IssueEncryptedSaleIdTechAsync(ByVal strName As String, ByVal strSiteId As String, ByVal strKey As String, ByVal strOrderNumber As String, ByVal strAmount As String, ByVal strEncTrack As String, ByVal strDeviceSN As String, ByVal strKSN As String, ByVal strAllowDuplicates As String, ByVal strRegisterNum As String, ByVal strTransactionId As String, ByVal strEntryMode As String)
            ' Forwards all 12 values with a Nothing userState to the overload that actually starts
            ' the call.
            Me.IssueEncryptedSaleIdTechAsync(strName, strSiteId, strKey, strOrderNumber, strAmount, strEncTrack, strDeviceSN, strKSN, strAllowDuplicates, strRegisterNum, strTransactionId, strEntryMode, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub IssueEncryptedSaleIdTechAsync(ByVal strName As String, ByVal strSiteId As String, ByVal strKey As String, ByVal strOrderNumber As String, ByVal strAmount As String, ByVal strEncTrack As String, ByVal strDeviceSN As String, ByVal strKSN As String, ByVal strAllowDuplicates As String, ByVal strRegisterNum As String, ByVal strTransactionId As String, ByVal strEntryMode As String, ByVal userState As Object)
            ' The first IssueEncryptedSaleIdTechAsync call on this instance creates the callback;
            ' later calls skip this block.
            If (Me.IssueEncryptedSaleIdTechOperationCompleted Is Nothing) Then
                ' Without this assignment, InvokeAsync would receive a Nothing callback, and
                ' IssueEncryptedSaleIdTechCompleted would never be raised.
                Me.IssueEncryptedSaleIdTechOperationCompleted = AddressOf Me.OnIssueEncryptedSaleIdTechOperationCompleted
            End If
            ' Uses the same 12-value layout as the blocking IssueEncryptedSaleIdTech, so both
            ' paths send identical requests.
            Me.InvokeAsync("IssueEncryptedSaleIdTech", New Object() {strName, strSiteId, strKey, strOrderNumber, strAmount, strEncTrack, strDeviceSN, strKSN, strAllowDuplicates, strRegisterNum, strTransactionId, strEntryMode}, Me.IssueEncryptedSaleIdTechOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Converts the completion of an IssueEncryptedSaleIdTech background call into the public
        ''' event.
        ''' </summary>
        Private Sub OnIssueEncryptedSaleIdTechOperationCompleted(ByVal arg As Object)
            ' Zero handlers means no event and no trace of the outcome, so handlers must be
            ' attached before starting the call.
            If (Not (Me.IssueEncryptedSaleIdTechCompletedEvent) Is Nothing) Then
                ' The cast depends on the base class posting its own completion args, as it does
                ' for calls started through InvokeAsync.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The caller's userState comes back unchanged here, which is the only built-in way
                ' to match this reply to its request.
                RaiseEvent IssueEncryptedSaleIdTechCompleted(Me, New IssueEncryptedSaleIdTechCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://merchantwarehouse.com/MerchantWARE/Client3_1/TransactionRetail/IssueEnc"& _ 
            "ryptedSaleMagensa10", RequestNamespace:="http://merchantwarehouse.com/MerchantWARE/Client3_1/TransactionRetail", ResponseNamespace:="http://merchantwarehouse.com/MerchantWARE/Client3_1/TransactionRetail", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function IssueEncryptedSaleMagensa10(ByVal strName As String, ByVal strSiteId As String, ByVal strKey As String, ByVal strOrderNumber As String, ByVal strAmount As String, ByVal strEncTrack1 As String, ByVal strEncTrack2 As String, ByVal strEncTrack3 As String, ByVal strKSN As String, ByVal strMPData As String, ByVal strMPStatus As String, ByVal strCardHolder As String, ByVal strAllowDuplicates As String, ByVal strRegisterNum As String, ByVal strTransactionId As String, ByVal strEntryMode As String) As RetailTransactionStatusInfo2
            ' Sends a sale with the same 16-value layout as the Magensa10 pre-authorisation,
            ' differing only in the operation name. Invoke blocks and throws on a fault.
            Dim results() As Object = Me.Invoke("IssueEncryptedSaleMagensa10", New Object() {strName, strSiteId, strKey, strOrderNumber, strAmount, strEncTrack1, strEncTrack2, strEncTrack3, strKSN, strMPData, strMPStatus, strCardHolder, strAllowDuplicates, strRegisterNum, strTransactionId, strEntryMode})
            ' The single reply value is cast without a type check; Nothing passes through as
            ' Nothing.
            Return CType(results(0),RetailTransactionStatusInfo2)
        End Function
        
        '''<remarks/>
        Public Overloads Sub IssueEncryptedSaleMagensa10Async(ByVal strName As String, ByVal strSiteId As String, ByVal strKey As String, ByVal strOrderNumber As String, ByVal strAmount As String, ByVal strEncTrack1 As String, ByVal strEncTrack2 As String, ByVal strEncTrack3 As String, ByVal strKSN As String, ByVal strMPData As String, ByVal strMPStatus As String, ByVal strCardHolder As String, ByVal strAllowDuplicates As String, ByVal strRegisterNum As String, ByVal strTransactionId As String, ByVal strEntryMode As String)
            ' Supplies Nothing as userState, so replies from overlapping calls of this operation
            ' look the same to the handler.
            Me.IssueEncryptedSaleMagensa10Async(strName, strSiteId, strKey, strOrderNumber, strAmount, strEncTrack1, strEncTrack2, strEncTrack3, strKSN, strMPData, strMPStatus, strCardHolder, strAllowDuplicates, strRegisterNum, strTransactionId, strEntryMode, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub IssueEncryptedSaleMagensa10Async(ByVal strName As String, ByVal strSiteId As String, ByVal strKey As String, ByVal strOrderNumber As String, ByVal strAmount As String, ByVal strEncTrack1 As String, ByVal strEncTrack2 As String, ByVal strEncTrack3 As String, ByVal strKSN As String, ByVal strMPData As String, ByVal strMPStatus As String, ByVal strCardHolder As String, ByVal strAllowDuplicates As String, ByVal strRegisterNum As String, ByVal strTransactionId As String, ByVal strEntryMode As String, ByVal userState As Object)
            ' Creates the shared delegate on the first background call, so later calls do not
            ' allocate a new one.
            If (Me.IssueEncryptedSaleMagensa10OperationCompleted Is Nothing) Then
                ' The delegate targets this instance's private handler, which raises
                ' IssueEncryptedSaleMagensa10Completed.
                Me.IssueEncryptedSaleMagensa10OperationCompleted = AddressOf Me.OnIssueEncryptedSaleMagensa10OperationCompleted
            End If
            ' Passes the 16 values in declared order along with the caller's userState. Errors
            ' surface later in the event args, not as exceptions here.
            Me.InvokeAsync("IssueEncryptedSaleMagensa10", New Object() {strName, strSiteId, strKey, strOrderNumber, strAmount, strEncTrack1, strEncTrack2, strEncTrack3, strKSN, strMPData, strMPStatus, strCardHolder, strAllowDuplicates, strRegisterNum, strTransactionId, strEntryMode}, Me.IssueEncryptedSaleMagensa10OperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Handler for IssueEncryptedSaleMagensa10 completions; it runs on the synchronization
        ''' context captured when the call began.
        ''' </summary>
        Private Sub OnIssueEncryptedSaleMagensa10OperationCompleted(ByVal arg As Object)
            ' The event is raised only when at least one handler is attached.
            If (Not (Me.IssueEncryptedSaleMagensa10CompletedEvent) Is Nothing) Then
                ' The completion args hold Results, Error, Cancelled and UserState.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Passes all four values to the operation's own args type, keeping sale
                ' completions separate from the pre-authorisation ones.
                RaiseEvent IssueEncryptedSaleMagensa10Completed(Me, New IssueEncryptedSaleMagensa10CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://merchantwarehouse.com/MerchantWARE/Client3_1/TransactionRetail/IssueEnc"& _ 
            "ryptedSaleMagensa20", RequestNamespace:="http://merchantwarehouse.com/MerchantWARE/Client3_1/TransactionRetail", ResponseNamespace:="http://merchantwarehouse.com/MerchantWARE/Client3_1/TransactionRetail", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function IssueEncryptedSaleMagensa20(ByVal strName As String, ByVal strSiteId As String, ByVal strKey As String, ByVal strOrderNumber As String, ByVal strAmount As String, ByVal strMaskTrack1 As String, ByVal strMaskTrack2 As String, ByVal strMaskTrack3 As String, ByVal strDeviceSN As String, ByVal strAllowDuplicates As String, ByVal strRegisterNum As String, ByVal strTransactionId As String, ByVal strEntryMode As String) As RetailTransactionStatusInfo2
            ' Sends a sale using the 13-value masked-track layout: three masked tracks at indexes
            ' 5 to 7, strDeviceSN at 8 and strEntryMode at 12. The call blocks until a reply,
            ' fault or timeout.
            Dim results() As Object = Me.Invoke("IssueEncryptedSaleMagensa20", New Object() {strName, strSiteId, strKey, strOrderNumber, strAmount, strMaskTrack1, strMaskTrack2, strMaskTrack3, strDeviceSN, strAllowDuplicates, strRegisterNum, strTransactionId, strEntryMode})
            ' A reply without a result element returns Nothing; a fault never reaches this line
            ' because Invoke throws first.
            Return CType(results(0),RetailTransactionStatusInfo2)
        End Function
        
        '''<remarks/>
        Public Overloads Sub IssueEncryptedSaleMagensa20Async(ByVal strName As String, ByVal strSiteId As String, ByVal strKey As String, ByVal strOrderNumber As String, ByVal strAmount As String, ByVal strMaskTrack1 As String, ByVal strMaskTrack2 As String, ByVal strMaskTrack3 As String, ByVal strDeviceSN As String, ByVal strAllowDuplicates As String, ByVal strRegisterNum As String, ByVal strTransactionId As String, ByVal strEntryMode As String)
            ' Forwards with Nothing as userState; the result is available only through
            ' IssueEncryptedSaleMagensa20Completed.
            Me.IssueEncryptedSaleMagensa20Async(strName, strSiteId, strKey, strOrderNumber, strAmount, strMaskTrack1, strMaskTrack2, strMaskTrack3, strDeviceSN, strAllowDuplicates, strRegisterNum, strTransactionId, strEntryMode, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub IssueEncryptedSaleMagensa20Async(ByVal strName As String, ByVal strSiteId As String, ByVal strKey As String, ByVal strOrderNumber As String, ByVal strAmount As String, ByVal strMaskTrack1 As String, ByVal strMaskTrack2 As String, ByVal strMaskTrack3 As String, ByVal strDeviceSN As String, ByVal strAllowDuplicates As String, ByVal strRegisterNum As String, ByVal strTransactionId As String, ByVal strEntryMode As String, ByVal userState As Object)
            ' Lazy setup of the IssueEncryptedSaleMagensa20 callback; it runs once per client
            ' instance.
            If (Me.IssueEncryptedSaleMagensa20OperationCompleted Is Nothing) Then
                ' Binds to the private handler, so every background sale of this kind completes
                ' through the same method.
                Me.IssueEncryptedSaleMagensa20OperationCompleted = AddressOf Me.OnIssueEncryptedSaleMagensa20OperationCompleted
            End If
            ' The name must match the blocking IssueEncryptedSaleMagensa20, whose attribute sets
            ' the action and namespaces used for the request.
            Me.InvokeAsync("IssueEncryptedSaleMagensa20", New Object() {strName, strSiteId, strKey, strOrderNumber, strAmount, strMaskTrack1, strMaskTrack2, strMaskTrack3, strDeviceSN, strAllowDuplicates, strRegisterNum, strTransactionId, strEntryMode}, Me.IssueEncryptedSaleMagensa20OperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Converts an IssueEncryptedSaleMagensa20 completion into the public event.
        ''' </summary>
        Private Sub OnIssueEncryptedSaleMagensa20OperationCompleted(ByVal arg As Object)
            ' With no subscriber, the outcome is dropped, including any fault.
            If (Not (Me.IssueEncryptedSaleMagensa20CompletedEvent) Is Nothing) Then
                ' The cast relies on the argument that InvokeAsync posts for calls it started.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Subscribers get this client as sender and the original userState, and should
                ' test Error and Cancelled first.
                RaiseEvent IssueEncryptedSaleMagensa20Completed(Me, New IssueEncryptedSaleMagensa20CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://merchantwarehouse.com/MerchantWARE/Client3_1/TransactionRetail/IssueEnc"& _ 
            "ryptedSaleMagTek10", RequestNamespace:="http://merchantwarehouse.com/MerchantWARE/Client3_1/TransactionRetail", ResponseNamespace:="http://merchantwarehouse.com/MerchantWARE/Client3_1/TransactionRetail", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function IssueEncryptedSaleMagTek10(ByVal strName As String, ByVal strSiteId As String, ByVal strKey As String, ByVal strOrderNumber As String, ByVal strAmount As String, ByVal strEncTrack1 As String, ByVal strEncTrack2 As String, ByVal strEncTrack3 As String, ByVal strKSN As String, ByVal strMPData As String, ByVal strMPStatus As String, ByVal strCardHolder As String, ByVal strAllowDuplicates As String, ByVal strRegisterNum As String, ByVal strTransactionId As String, ByVal strEntryMode As String) As RetailTransactionStatusInfo2
            ' Blocking sale with the 16-value encrypted-track layout: strEncTrack1 to strEncTrack3
            ' at indexes 5 to 7, strKSN at 8 and strCardHolder at 11. Faults and timeouts are
            ' thrown as exceptions.
            Dim results() As Object = Me.Invoke("IssueEncryptedSaleMagTek10", New Object() {strName, strSiteId, strKey, strOrderNumber, strAmount, strEncTrack1, strEncTrack2, strEncTrack3, strKSN, strMPData, strMPStatus, strCardHolder, strAllowDuplicates, strRegisterNum, strTransactionId, strEntryMode})
            ' Returns the first reply value cast to RetailTransactionStatusInfo2, or Nothing when
            ' the reply has none, so callers must check before use.
            Return CType(results(0),RetailTransactionStatusInfo2)
        End Function
        
    End Class
    
End Namespace
