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
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://merchantwarehouse.com/MerchantWARE/Client3_1/TransactionRetail/IssueEncrypte"& _ 
            "dLevel2SaleIdTech", RequestNamespace:="http://merchantwarehouse.com/MerchantWARE/Client3_1/TransactionRetail", ResponseNamespace:="http://merchantwarehouse.com/MerchantWARE/Client3_1/TransactionRetail", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function IssueEncryptedLevel2SaleIdTech(ByVal strName As String, ByVal strSiteId As String, ByVal strKey As String, ByVal strOrderNumber As String, ByVal strAmount As String, ByVal strEncTrack As String, ByVal strDeviceSN As String, ByVal strKSN As String, ByVal strCustomerCode As String, ByVal strPurchaseOrderNumber As String, ByVal strTaxAmount As String, ByVal strAllowDuplicates As String, ByVal strRegisterNum As String, ByVal strTransactionId As String, ByVal strEntryMode As String) As RetailLevel2TransactionStatusInfo2
            ' Invoke writes the array's values in order into the wrapped SOAP body, naming each
            ' element after this function's parameters, and blocks until the reply arrives. Order
            ' is what matters: swapping strAmount and strOrderNumber in the array would send each
            ' value under the other's element name with no error. All 15 values are strings, so
            ' the caller must format amounts, tax and the duplicate flag as the service expects. A
            ' SOAP fault surfaces as a thrown SoapException.
            Dim results() As Object = Me.Invoke("IssueEncryptedLevel2SaleIdTech", New Object() {strName, strSiteId, strKey, strOrderNumber, strAmount, strEncTrack, strDeviceSN, strKSN, strCustomerCode, strPurchaseOrderNumber, strTaxAmount, strAllowDuplicates, strRegisterNum, strTransactionId, strEntryMode})
            ' results(0) is the deserialized return element. There are no ByRef parameters, so
            ' nothing else is read from the array. If the reply carries no return element, the
            ' cast yields Nothing, so callers should test for it before reading status fields.
            Return CType(results(0),RetailLevel2TransactionStatusInfo2)
        End Function
        
        '''<remarks/>
        Public Overloads Sub IssueEncryptedLevel2SaleIdTechAsync(ByVal strName As String, ByVal strSiteId As String, ByVal strKey As String, ByVal strOrderNumber As String, ByVal strAmount As String, ByVal strEncTrack As String, ByVal strDeviceSN As String, ByVal strKSN As String, ByVal strCustomerCode As String, ByVal strPurchaseOrderNumber As String, ByVal strTaxAmount As String, ByVal strAllowDuplicates As String, ByVal strRegisterNum As String, ByVal strTransactionId As String, ByVal strEntryMode As String)
            ' Delegates to the full overload with Nothing as userState. The completion event's
            ' UserState is therefore Nothing, and overlapping calls cannot be told apart by it.
            Me.IssueEncryptedLevel2SaleIdTechAsync(strName, strSiteId, strKey, strOrderNumber, strAmount, strEncTrack, strDeviceSN, strKSN, strCustomerCode, strPurchaseOrderNumber, strTaxAmount, strAllowDuplicates, strRegisterNum, strTransactionId, strEntryMode, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub IssueEncryptedLevel2SaleIdTechAsync(ByVal strName As String, ByVal strSiteId As String, ByVal strKey As String, ByVal strOrderNumber As String, ByVal strAmount As String, ByVal strEncTrack As String, ByVal strDeviceSN As String, ByVal strKSN As String, ByVal strCustomerCode As String, ByVal strPurchaseOrderNumber As String, ByVal strTaxAmount As String, ByVal strAllowDuplicates As String, ByVal strRegisterNum As String, ByVal strTransactionId As String, ByVal strEntryMode As String, ByVal userState As Object)
            ' The check and assignment are not locked. If two threads race here, each builds a
            ' delegate to the same handler, so whichever one is stored acts the same way.
            If (Me.IssueEncryptedLevel2SaleIdTechOperationCompleted Is Nothing) Then
                ' Binds to this instance's handler, so the completion raises this client's event
                ' and not another's.
                Me.IssueEncryptedLevel2SaleIdTechOperationCompleted = AddressOf Me.OnIssueEncryptedLevel2SaleIdTechOperationCompleted
            End If
            ' InvokeAsync returns at once. The name string must match the synchronous function
            ' above, because the request is built from that function's SOAP attribute and
            ' parameter list. The callback is posted through the synchronization context that is
            ' current at this call, so a UI-thread caller gets the event on the UI thread.
            ' userState identifies the pending call and is the key CancelAsync takes to abort it.
            Me.InvokeAsync("IssueEncryptedLevel2SaleIdTech", New Object() {strName, strSiteId, strKey, strOrderNumber, strAmount, strEncTrack, strDeviceSN, strKSN, strCustomerCode, strPurchaseOrderNumber, strTaxAmount, strAllowDuplicates, strRegisterNum, strTransactionId, strEntryMode}, Me.IssueEncryptedLevel2SaleIdTechOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs once per finished asynchronous call. It converts the library's generic completion
        ''' args into the operation-specific args type, so handlers can read a typed result.
        ''' </summary>
        Private Sub OnIssueEncryptedLevel2SaleIdTechOperationCompleted(ByVal arg As Object)
            ' IssueEncryptedLevel2SaleIdTechCompletedEvent is the hidden delegate field VB creates
            ' for the event. If it is Nothing, no handler is attached, and the response, including
            ' any error, is discarded without notice.
            If (Not (Me.IssueEncryptedLevel2SaleIdTechCompletedEvent) Is Nothing) Then
                ' InvokeAsync hands its callback an InvokeCompletedEventArgs, which is why this
                ' cast holds for callbacks registered in the method above.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The whole Results array is passed along, not just the first element. After a
                ' failure or cancellation it holds no usable status, so handlers should check
                ' Error and Cancelled before reading the result.
                RaiseEvent IssueEncryptedLevel2SaleIdTechCompleted(Me, New IssueEncryptedLevel2SaleIdTechCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://merchantwarehouse.com/MerchantWARE/Client3_1/TransactionRetail/IssueEncrypte"& _ 
            "dLevel2SaleMagensa10", RequestNamespace:="http://merchantwarehouse.com/MerchantWARE/Client3_1/TransactionRetail", ResponseNamespace:="http://merchantwarehouse.com/MerchantWARE/Client3_1/TransactionRetail", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function IssueEncryptedLevel2SaleMagensa10(ByVal strName As String, ByVal strSiteId As String, ByVal strKey As String, ByVal strOrderNumber As String, ByVal strAmount As String, ByVal strEncTrack1 As String, ByVal strEncTrack2 As String, ByVal strEncTrack3 As String, ByVal strKSN As String, ByVal strMPData As String, ByVal strMPStatus As String, ByVal strCardHolder As String, ByVal strCustomerCode As String, ByVal strPurchaseOrderNumber As String, ByVal strTaxAmount As String, ByVal strAllowDuplicates As String, ByVal strRegisterNum As String, ByVal strTransactionId As String, ByVal strEntryMode As String) As RetailLevel2TransactionStatusInfo2
            ' Sends 19 strings in declared order: the three encrypted tracks, strKSN, strMPData,
            ' strMPStatus and strCardHolder sit between strAmount and strCustomerCode. Inserting
            ' or dropping one entry shifts every later value into the wrong element.
            Dim results() As Object = Me.Invoke("IssueEncryptedLevel2SaleMagensa10", New Object() {strName, strSiteId, strKey, strOrderNumber, strAmount, strEncTrack1, strEncTrack2, strEncTrack3, strKSN, strMPData, strMPStatus, strCardHolder, strCustomerCode, strPurchaseOrderNumber, strTaxAmount, strAllowDuplicates, strRegisterNum, strTransactionId, strEntryMode})
            ' The return element is cast to the same level-2 status type that the IdTech sale
            ' returns, so callers can read all sale variants the same way.
            Return CType(results(0),RetailLevel2TransactionStatusInfo2)
        End Function
        
        '''<remarks/>
        Public Overloads Sub IssueEncryptedLevel2SaleMagensa10Async(ByVal strName As String, ByVal strSiteId As String, ByVal strKey As String, ByVal strOrderNumber As String, ByVal strAmount As String, ByVal strEncTrack1 As String, ByVal strEncTrack2 As String, ByVal strEncTrack3 As String, ByVal strKSN As String, ByVal strMPData As String, ByVal strMPStatus As String, ByVal strCardHolder As String, ByVal strCustomerCode As String, ByVal strPurchaseOrderNumber As String, ByVal strTaxAmount As String, ByVal strAllowDuplicates As String, ByVal strRegisterNum As String, ByVal strTransactionId As String, ByVal strEntryMode As String)
            ' Same parameter list with a Nothing userState added at the end, so completions of
            ' this overload carry no caller state.
            Me.IssueEncryptedLevel2SaleMagensa10Async(strName, strSiteId, strKey, strOrderNumber, strAmount, strEncTrack1, strEncTrack2, strEncTrack3, strKSN, strMPData, strMPStatus, strCardHolder, strCustomerCode, strPurchaseOrderNumber, strTaxAmount, strAllowDuplicates, strRegisterNum, strTransactionId, strEntryMode, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub IssueEncryptedLevel2SaleMagensa10Async(ByVal strName As String, ByVal strSiteId As String, ByVal strKey As String, ByVal strOrderNumber As String, ByVal strAmount As String, ByVal strEncTrack1 As String, ByVal strEncTrack2 As String, ByVal strEncTrack3 As String, ByVal strKSN As String, ByVal strMPData As String, ByVal strMPStatus As String, ByVal strCardHolder As String, ByVal strCustomerCode As String, ByVal strPurchaseOrderNumber As String, ByVal strTaxAmount As String, ByVal strAllowDuplicates As String, ByVal strRegisterNum As String, ByVal strTransactionId As String, ByVal strEntryMode As String, ByVal userState As Object)
            ' Creates the Magensa10 callback only on first use. After that, the stored delegate is
            ' passed to every call.
            If (Me.IssueEncryptedLevel2SaleMagensa10OperationCompleted Is Nothing) Then
                ' Points at the Magensa10 handler. Wiring it to another operation's handler would
                ' raise the wrong event with the wrong args type.
                Me.IssueEncryptedLevel2SaleMagensa10OperationCompleted = AddressOf Me.OnIssueEncryptedLevel2SaleMagensa10OperationCompleted
            End If
            ' Uses the same 19-value order as the synchronous call. The operation name selects
            ' that function's metadata, so the two arrays must stay in step whenever a parameter
            ' changes.
            Me.InvokeAsync("IssueEncryptedLevel2SaleMagensa10", New Object() {strName, strSiteId, strKey, strOrderNumber, strAmount, strEncTrack1, strEncTrack2, strEncTrack3, strKSN, strMPData, strMPStatus, strCardHolder, strCustomerCode, strPurchaseOrderNumber, strTaxAmount, strAllowDuplicates, strRegisterNum, strTransactionId, strEntryMode}, Me.IssueEncryptedLevel2SaleMagensa10OperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion path for Magensa10: it wraps the library's args in
        ''' IssueEncryptedLevel2SaleMagensa10CompletedEventArgs before raising the event.
        ''' </summary>
        Private Sub OnIssueEncryptedLevel2SaleMagensa10OperationCompleted(ByVal arg As Object)
            ' With no subscriber, the completion is ignored and any transport or SOAP error it
            ' carries goes unreported.
            If (Not (Me.IssueEncryptedLevel2SaleMagensa10CompletedEvent) Is Nothing) Then
                ' The argument arrives typed as Object, because SendOrPostCallback has a single
                ' Object parameter.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Passes Error, Cancelled and UserState unchanged, so the handler sees exactly
                ' what InvokeAsync recorded.
                RaiseEvent IssueEncryptedLevel2SaleMagensa10Completed(Me, New IssueEncryptedLevel2SaleMagensa10CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://merchantwarehouse.com/MerchantWARE/Client3_1/TransactionRetail/IssueEncrypte"& _ 
            "dLevel2SaleMagensa20", RequestNamespace:="http://merchantwarehouse.com/MerchantWARE/Client3_1/TransactionRetail", ResponseNamespace:="http://merchantwarehouse.com/MerchantWARE/Client3_1/TransactionRetail", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function IssueEncryptedLevel2SaleMagensa20(ByVal strName As String, ByVal strSiteId As String, ByVal strKey As String, ByVal strOrderNumber As String, ByVal strAmount As String, ByVal strMaskTrack1 As String, ByVal strMaskTrack2 As String, ByVal strMaskTrack3 As String, ByVal strDeviceSN As String, ByVal strCustomerCode As String, ByVal strPurchaseOrderNumber As String, ByVal strTaxAmount As String, ByVal strAllowDuplicates As String, ByVal strRegisterNum As String, ByVal strTransactionId As String, ByVal strEntryMode As String) As RetailLevel2TransactionStatusInfo2
            ' Sends 16 strings. This variant passes three masked tracks and strDeviceSN in place
            ' of the encrypted tracks, KSN, MP fields and cardholder, so the value after
            ' strMaskTrack3 is the device serial.
            Dim results() As Object = Me.Invoke("IssueEncryptedLevel2SaleMagensa20", New Object() {strName, strSiteId, strKey, strOrderNumber, strAmount, strMaskTrack1, strMaskTrack2, strMaskTrack3, strDeviceSN, strCustomerCode, strPurchaseOrderNumber, strTaxAmount, strAllowDuplicates, strRegisterNum, strTransactionId, strEntryMode})
            ' Returns the level-2 status object. A missing return element gives Nothing rather
            ' than an exception.
            Return CType(results(0),RetailLevel2TransactionStatusInfo2)
        End Function
        
        '''<remarks/>
        Public Overloads Sub IssueEncryptedLevel2SaleMagensa20Async(ByVal strName As String, ByVal strSiteId As String, ByVal strKey As String, ByVal strOrderNumber As String, ByVal strAmount As String, ByVal strMaskTrack1 As String, ByVal strMaskTrack2 As String, ByVal strMaskTrack3 As String, ByVal strDeviceSN As String, ByVal strCustomerCode As String, ByVal strPurchaseOrderNumber As String, ByVal strTaxAmount As String, ByVal strAllowDuplicates As String, ByVal strRegisterNum As String, ByVal strTransactionId As String, ByVal strEntryMode As String)
            ' Forwards to the full overload with Nothing as userState.
            Me.IssueEncryptedLevel2SaleMagensa20Async(strName, strSiteId, strKey, strOrderNumber, strAmount, strMaskTrack1, strMaskTrack2, strMaskTrack3, strDeviceSN, strCustomerCode, strPurchaseOrderNumber, strTaxAmount, strAllowDuplicates, strRegisterNum, strTransactionId, strEntryMode, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub IssueEncryptedLevel2SaleMagensa20Async(ByVal strName As String, ByVal strSiteId As String, ByVal strKey As String, ByVal strOrderNumber As String, ByVal strAmount As String, ByVal strMaskTrack1 As String, ByVal strMaskTrack2 As String, ByVal strMaskTrack3 As String, ByVal strDeviceSN As String, ByVal strCustomerCode As String, ByVal strPurchaseOrderNumber As String, ByVal strTaxAmount As String, ByVal strAllowDuplicates As String, ByVal strRegisterNum As String, ByVal strTransactionId As String, ByVal strEntryMode As String, ByVal userState As Object)
            ' Lazily creates the Magensa20 callback, and only on the first asynchronous call.
            If (Me.IssueEncryptedLevel2SaleMagensa20OperationCompleted Is Nothing) Then
                ' Must reference the Magensa20 handler so the matching event and args type are
                ' used.
                Me.IssueEncryptedLevel2SaleMagensa20OperationCompleted = AddressOf Me.OnIssueEncryptedLevel2SaleMagensa20OperationCompleted
            End If
            ' Keep this 16-value array identical in order to the one in the synchronous function,
            ' which defines the element names.
            Me.InvokeAsync("IssueEncryptedLevel2SaleMagensa20", New Object() {strName, strSiteId, strKey, strOrderNumber, strAmount, strMaskTrack1, strMaskTrack2, strMaskTrack3, strDeviceSN, strCustomerCode, strPurchaseOrderNumber, strTaxAmount, strAllowDuplicates, strRegisterNum, strTransactionId, strEntryMode}, Me.IssueEncryptedLevel2SaleMagensa20OperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Turns the library completion into IssueEncryptedLevel2SaleMagensa20CompletedEventArgs
        ''' and raises the event on the captured context.
        ''' </summary>
        Private Sub OnIssueEncryptedLevel2SaleMagensa20OperationCompleted(ByVal arg As Object)
            ' Does nothing if no handler is attached, so the result and any error are dropped.
            If (Not (Me.IssueEncryptedLevel2SaleMagensa20CompletedEvent) Is Nothing) Then
                ' The cast relies on InvokeAsync passing its completion args as the callback
                ' argument.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Handlers receive the raw Results array inside typed args and should test Error
                ' before using the result.
                RaiseEvent IssueEncryptedLevel2SaleMagensa20Completed(Me, New IssueEncryptedLevel2SaleMagensa20CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://merchantwarehouse.com/MerchantWARE/Client3_1/TransactionRetail/IssueEncrypte"& _ 
            "dLevel2SaleMagTek10", RequestNamespace:="http://merchantwarehouse.com/MerchantWARE/Client3_1/TransactionRetail", ResponseNamespace:="http://merchantwarehouse.com/MerchantWARE/Client3_1/TransactionRetail", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function IssueEncryptedLevel2SaleMagTek10(ByVal strName As String, ByVal strSiteId As String, ByVal strKey As String, ByVal strOrderNumber As String, ByVal strAmount As String, ByVal strEncTrack1 As String, ByVal strEncTrack2 As String, ByVal strEncTrack3 As String, ByVal strKSN As String, ByVal strMPData As String, ByVal strMPStatus As String, ByVal strCardHolder As String, ByVal strCustomerCode As String, ByVal strPurchaseOrderNumber As String, ByVal strTaxAmount As String, ByVal strAllowDuplicates As String, ByVal strRegisterNum As String, ByVal strTransactionId As String, ByVal strEntryMode As String) As RetailLevel2TransactionStatusInfo2
            ' Same 19-value layout as Magensa10, sent under the MagTek10 operation name. Only the
            ' name string and the SOAP action differ.
            Dim results() As Object = Me.Invoke("IssueEncryptedLevel2SaleMagTek10", New Object() {strName, strSiteId, strKey, strOrderNumber, strAmount, strEncTrack1, strEncTrack2, strEncTrack3, strKSN, strMPData, strMPStatus, strCardHolder, strCustomerCode, strPurchaseOrderNumber, strTaxAmount, strAllowDuplicates, strRegisterNum, strTransactionId, strEntryMode})
            ' Casts the single return element to the level-2 status type.
            Return CType(results(0),RetailLevel2TransactionStatusInfo2)
        End Function
        
        '''<remarks/>
        Public Overloads Sub IssueEncryptedLevel2SaleMagTek10Async(ByVal strName As String, ByVal strSiteId As String, ByVal strKey As String, ByVal strOrderNumber As String, ByVal strAmount As String, ByVal strEncTrack1 As String, ByVal strEncTrack2 As String, ByVal strEncTrack3 As String, ByVal strKSN As String, ByVal strMPData As String, ByVal strMPStatus As String, ByVal strCardHolder As String, ByVal strCustomerCode As String, ByVal strPurchaseOrderNumber As String, ByVal strTaxAmount As String, ByVal strAllowDuplicates As String, ByVal strRegisterNum As String, ByVal strTransactionId As String, ByVal strEntryMode As String)
            ' Forwards with Nothing as userState, so completions carry no caller state.
            Me.IssueEncryptedLevel2SaleMagTek10Async(strName, strSiteId, strKey, strOrderNumber, strAmount, strEncTrack1, strEncTrack2, strEncTrack3, strKSN, strMPData, strMPStatus, strCardHolder, strCustomerCode, strPurchaseOrderNumber, strTaxAmount, strAllowDuplicates, strRegisterNum, strTransactionId, strEntryMode, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub IssueEncryptedLevel2SaleMagTek10Async(ByVal strName As String, ByVal strSiteId As String, ByVal strKey As String, ByVal strOrderNumber As String, ByVal strAmount As String, ByVal strEncTrack1 As String, ByVal strEncTrack2 As String, ByVal strEncTrack3 As String, ByVal strKSN As String, ByVal strMPData As String, ByVal strMPStatus As String, ByVal strCardHolder As String, ByVal strCustomerCode As String, ByVal strPurchaseOrderNumber As String, ByVal strTaxAmount As String, ByVal strAllowDuplicates As String, ByVal strRegisterNum As String, ByVal strTransactionId As String, ByVal strEntryMode As String, ByVal userState As Object)
            ' Creates the MagTek10 callback on first use and stores it for reuse.
            If (Me.IssueEncryptedLevel2SaleMagTek10OperationCompleted Is Nothing) Then
                ' Ties completions of this operation to the MagTek10 handler below.
                Me.IssueEncryptedLevel2SaleMagTek10OperationCompleted = AddressOf Me.OnIssueEncryptedLevel2SaleMagTek10OperationCompleted
            End If
            ' The name string must be "IssueEncryptedLevel2SaleMagTek10" exactly. A mismatch would
            ' build the request from another function's metadata, or fail to find one.
            Me.InvokeAsync("IssueEncryptedLevel2SaleMagTek10", New Object() {strName, strSiteId, strKey, strOrderNumber, strAmount, strEncTrack1, strEncTrack2, strEncTrack3, strKSN, strMPData, strMPStatus, strCardHolder, strCustomerCode, strPurchaseOrderNumber, strTaxAmount, strAllowDuplicates, strRegisterNum, strTransactionId, strEntryMode}, Me.IssueEncryptedLevel2SaleMagTek10OperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises IssueEncryptedLevel2SaleMagTek10Completed with typed args built from the
        ''' library's completion data.
        ''' </summary>
        Private Sub OnIssueEncryptedLevel2SaleMagTek10OperationCompleted(ByVal arg As Object)
            ' Skips everything when no handler is attached.
            If (Not (Me.IssueEncryptedLevel2SaleMagTek10CompletedEvent) Is Nothing) Then
                ' Casts the Object argument back to the library's completion args type.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Passes the results, error, cancel flag and userState through to the typed args
                ' unchanged.
                RaiseEvent IssueEncryptedLevel2SaleMagTek10Completed(Me, New IssueEncryptedLevel2SaleMagTek10CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://merchantwarehouse.com/MerchantWARE/Client3_1/TransactionRetail/IssueEncrypte"& _ 
            "dLevel2SaleMagTek20", RequestNamespace:="http://merchantwarehouse.com/MerchantWARE/Client3_1/TransactionRetail", ResponseNamespace:="http://merchantwarehouse.com/MerchantWARE/Client3_1/TransactionRetail", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function IssueEncryptedLevel2SaleMagTek20(ByVal strName As String, ByVal strSiteId As String, ByVal strKey As String, ByVal strOrderNumber As String, ByVal strAmount As String, ByVal strMaskTrack1 As String, ByVal strMaskTrack2 As String, ByVal strMaskTrack3 As String, ByVal strDeviceSN As String, ByVal strCustomerCode As String, ByVal strPurchaseOrderNumber As String, ByVal strTaxAmount As String, ByVal strAllowDuplicates As String, ByVal strRegisterNum As String, ByVal strTransactionId As String, ByVal strEntryMode As String) As RetailLevel2TransactionStatusInfo2
            ' Same 16-value layout as Magensa20: masked tracks and device serial, no KSN, sent
            ' under the MagTek20 name.
            Dim results() As Object = Me.Invoke("IssueEncryptedLevel2SaleMagTek20", New Object() {strName, strSiteId, strKey, strOrderNumber, strAmount, strMaskTrack1, strMaskTrack2, strMaskTrack3, strDeviceSN, strCustomerCode, strPurchaseOrderNumber, strTaxAmount, strAllowDuplicates, strRegisterNum, strTransactionId, strEntryMode})
            ' Casts the return element to the level-2 status type.
            Return CType(results(0),RetailLevel2TransactionStatusInfo2)
        End Function
        
        '''<remarks/>
        Public Overloads Sub IssueEncryptedLevel2SaleMagTek20Async(ByVal strName As String, ByVal strSiteId As String, ByVal strKey As String, ByVal strOrderNumber As String, ByVal strAmount As String, ByVal strMaskTrack1 As String, ByVal strMaskTrack2 As String, ByVal strMaskTrack3 As String, ByVal strDeviceSN As String, ByVal strCustomerCode As String, ByVal strPurchaseOrderNumber As String, ByVal strTaxAmount As String, ByVal strAllowDuplicates As String, ByVal strRegisterNum As String, ByVal strTransactionId As String, ByVal strEntryMode As String)
            ' Forwards with Nothing as userState.
            Me.IssueEncryptedLevel2SaleMagTek20Async(strName, strSiteId, strKey, strOrderNumber, strAmount, strMaskTrack1, strMaskTrack2, strMaskTrack3, strDeviceSN, strCustomerCode, strPurchaseOrderNumber, strTaxAmount, strAllowDuplicates, strRegisterNum, strTransactionId, strEntryMode, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub IssueEncryptedLevel2SaleMagTek20Async(ByVal strName As String, ByVal strSiteId As String, ByVal strKey As String, ByVal strOrderNumber As String, ByVal strAmount As String, ByVal strMaskTrack1 As String, ByVal strMaskTrack2 As String, ByVal strMaskTrack3 As String, ByVal strDeviceSN As String, ByVal strCustomerCode As String, ByVal strPurchaseOrderNumber As String, ByVal strTaxAmount As String, ByVal strAllowDuplicates As String, ByVal strRegisterNum As String, ByVal strTransactionId As String, ByVal strEntryMode As String, ByVal userState As Object)
            ' Creates the MagTek20 callback on first use and stores it for reuse.
            If (Me.IssueEncryptedLevel2SaleMagTek20OperationCompleted Is Nothing) Then
                ' Binds the MagTek20 handler so the right event fires.
                Me.IssueEncryptedLevel2SaleMagTek20OperationCompleted = AddressOf Me.OnIssueEncryptedLevel2SaleMagTek20OperationCompleted
            End If
            ' The array must keep the synchronous function's order, because element names come
            ' from that function's parameters.
            Me.InvokeAsync("IssueEncryptedLevel2SaleMagTek20", New Object() {strName, strSiteId, strKey, strOrderNumber, strAmount, strMaskTrack1, strMaskTrack2, strMaskTrack3, strDeviceSN, strCustomerCode, strPurchaseOrderNumber, strTaxAmount, strAllowDuplicates, strRegisterNum, strTransactionId, strEntryMode}, Me.IssueEncryptedLevel2SaleMagTek20OperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion path for MagTek20: it wraps the library args and raises the event.
        ''' </summary>
        Private Sub OnIssueEncryptedLevel2SaleMagTek20OperationCompleted(ByVal arg As Object)
            ' With no handler attached, the completion is silently dropped.
            If (Not (Me.IssueEncryptedLevel2SaleMagTek20CompletedEvent) Is Nothing) Then
                ' Casts the Object argument to the library's completion args.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Handlers should check Error and Cancelled before reading the result from these
                ' args.
                RaiseEvent IssueEncryptedLevel2SaleMagTek20Completed(Me, New IssueEncryptedLevel2SaleMagTek20CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://merchantwarehouse.com/MerchantWARE/Client3_1/TransactionRetail/IssueEncrypte"& _ 
            "dPreAuthIdTech", RequestNamespace:="http://merchantwarehouse.com/MerchantWARE/Client3_1/TransactionRetail", ResponseNamespace:="http://merchantwarehouse.com/MerchantWARE/Client3_1/TransactionRetail", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function IssueEncryptedPreAuthIdTech(ByVal strName As String, ByVal strSiteId As String, ByVal strKey As String, ByVal strOrderNumber As String, ByVal strAmount As String, ByVal strEncTrack As String, ByVal strDeviceSN As String, ByVal strKSN As String, ByVal strAllowDuplicates As String, ByVal strRegisterNum As String, ByVal strTransactionId As String, ByVal strEntryMode As String) As RetailTransactionStatusInfo2
            ' The pre-authorization sends 12 strings. It omits strCustomerCode,
            ' strPurchaseOrderNumber and strTaxAmount, so strAllowDuplicates follows strKSN
            ' directly.
            Dim results() As Object = Me.Invoke("IssueEncryptedPreAuthIdTech", New Object() {strName, strSiteId, strKey, strOrderNumber, strAmount, strEncTrack, strDeviceSN, strKSN, strAllowDuplicates, strRegisterNum, strTransactionId, strEntryMode})
            ' Returns RetailTransactionStatusInfo2 rather than the level-2 type, so code handling
            ' sale results cannot take this value unchanged.
            Return CType(results(0),RetailTransactionStatusInfo2)
        End Function
        
        '''<remarks/>
        Public Overloads Sub IssueEncryptedPreAuthIdTechAsync(ByVal strName As String, ByVal strSiteId As String, ByVal strKey As String, ByVal strOrderNumber As String, ByVal strAmount As String, ByVal strEncTrack As String, ByVal strDeviceSN As String, ByVal strKSN As String, ByVal strAllowDuplicates As String, ByVal strRegisterNum As String, ByVal strTransactionId As String, ByVal strEntryMode As String)
            ' Forwards the 12 values with Nothing as userState.
            Me.IssueEncryptedPreAuthIdTechAsync(strName, strSiteId, strKey, strOrderNumber, strAmount, strEncTrack, strDeviceSN, strKSN, strAllowDuplicates, strRegisterNum, strTransactionId, strEntryMode, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub IssueEncryptedPreAuthIdTechAsync(ByVal strName As String, ByVal strSiteId As String, ByVal strKey As String, ByVal strOrderNumber As String, ByVal strAmount As String, ByVal strEncTrack As String, ByVal strDeviceSN As String, ByVal strKSN As String, ByVal strAllowDuplicates As String, ByVal strRegisterNum As String, ByVal strTransactionId As String, ByVal strEntryMode As String, ByVal userState As Object)
            ' Creates the PreAuthIdTech callback on first use and keeps it.
            If (Me.IssueEncryptedPreAuthIdTechOperationCompleted Is Nothing) Then
                ' Binds the pre-auth handler so IssueEncryptedPreAuthIdTechCompleted is the event
                ' raised.
                Me.IssueEncryptedPreAuthIdTechOperationCompleted = AddressOf Me.OnIssueEncryptedPreAuthIdTechOperationCompleted
            End If
            ' Uses the same 12-value order as the synchronous pre-auth function, whose metadata
            ' this name string selects.
            Me.InvokeAsync("IssueEncryptedPreAuthIdTech", New Object() {strName, strSiteId, strKey, strOrderNumber, strAmount, strEncTrack, strDeviceSN, strKSN, strAllowDuplicates, strRegisterNum, strTransactionId, strEntryMode}, Me.IssueEncryptedPreAuthIdTechOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Wraps the pre-auth completion in IssueEncryptedPreAuthIdTechCompletedEventArgs for
        ''' subscribers.
        ''' </summary>
        Private Sub OnIssueEncryptedPreAuthIdTechOperationCompleted(ByVal arg As Object)
            ' Does nothing if the event has no handler.
            If (Not (Me.IssueEncryptedPreAuthIdTechCompletedEvent) Is Nothing) Then
                ' Casts the callback argument to the library's completion args.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Passes results, error, cancel flag and userState through unchanged.
                RaiseEvent IssueEncryptedPreAuthIdTechCompleted(Me, New IssueEncryptedPreAuthIdTechCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://merchantwarehouse.com/MerchantWARE/Client3_1/TransactionRetail/IssueEncrypte"& _ 
            "dPreAuthMagensa10", RequestNamespace:="http://merchantwarehouse.com/MerchantWARE/Client3_1/TransactionRetail", ResponseNamespace:="http://merchantwarehouse.com/MerchantWARE/Client3_1/TransactionRetail", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function IssueEncryptedPreAuthMagensa10(ByVal strName As String, ByVal strSiteId As String, ByVal strKey As String, ByVal strOrderNumber As String, ByVal strAmount As String, ByVal strEncTrack1 As String, ByVal strEncTrack2 As String, ByVal strEncTrack3 As String, ByVal strKSN As String, ByVal strMPData As String, ByVal strMPStatus As String, ByVal strCardHolder As String, ByVal strAllowDuplicates As String, ByVal strRegisterNum As String, ByVal strTransactionId As String, ByVal strEntryMode As String) As RetailTransactionStatusInfo2
            ' Sends 16 strings for the Magensa10 pre-authorization: the 19-value sale layout minus
            ' customer code, purchase order and tax. The call blocks until the reply arrives, and
            ' a SOAP fault is thrown as SoapException.
            Dim results() As Object = Me.Invoke("IssueEncryptedPreAuthMagensa10", New Object() {strName, strSiteId, strKey, strOrderNumber, strAmount, strEncTrack1, strEncTrack2, strEncTrack3, strKSN, strMPData, strMPStatus, strCardHolder, strAllowDuplicates, strRegisterNum, strTransactionId, strEntryMode})
            ' Casts the reply to RetailTransactionStatusInfo2. A missing return element yields
            ' Nothing.
            Return CType(results(0),RetailTransactionStatusInfo2)
        End Function
        
    End Class
    
End Namespace
