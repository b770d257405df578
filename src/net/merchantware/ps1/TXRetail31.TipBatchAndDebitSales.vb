Imports System
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace net.merchantware.ps1
    
    Partial Public Class TXRetail31
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        '''<remarks/>
        Public Event IssueSwipedLevel2SaleCompleted As IssueSwipedLevel2SaleCompletedEventHandler
        
        '''<remarks/>
        Public Event IssueSwipedPreAuthCompleted As IssueSwipedPreAuthCompletedEventHandler
        
        '''<remarks/>
        Public Event IssueSwipedSaleCompleted As IssueSwipedSaleCompletedEventHandler
        
        '''<remarks/>
        Public Event IssueVoidCompleted As IssueVoidCompletedEventHandler
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://merchantwarehouse.com/MerchantWARE/Client3_1/TransactionRetail/ApplyTip"& _ 
            "", RequestNamespace:="http://merchantwarehouse.com/MerchantWARE/Client3_1/TransactionRetail", ResponseNamespace:="http://merchantwarehouse.com/MerchantWARE/Client3_1/TransactionRetail", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ApplyTip(ByVal strName As String, ByVal strSiteId As String, ByVal strKey As String, ByVal strOriginalReferenceID As String, ByVal strTipAmount As String) As RetailTransactionStatusInfo2
            ' Invoke finds the method named by the first argument on this class and reads its
            ' SoapDocumentMethod attribute for the action and namespaces. It serializes the array
            ' as the wrapped request body, posts it to Url and blocks the calling thread until the
            ' reply arrives. Values are matched to that method's parameters by position, so the
            ' array must follow the signature. Swapping strOriginalReferenceID and strTipAmount
            ' here would send each value in the other's element.
            Dim results() As Object = Me.Invoke("ApplyTip", New Object() {strName, strSiteId, strKey, strOriginalReferenceID, strTipAmount})
            ' Invoke returns the return value first in its result array, so results(0) is the
            ' deserialized response element. A SOAP fault comes out of Invoke as a SoapException,
            ' and a transport failure as a WebException, so this line runs only when a response
            ' body came back. The tip amount is sent exactly as the caller formatted it, because
            ' nothing here checks or converts it.
            Return CType(results(0),RetailTransactionStatusInfo2)
        End Function
        
        '''<remarks/>
        Public Overloads Sub ApplyTipAsync(ByVal strName As String, ByVal strSiteId As String, ByVal strKey As String, ByVal strOriginalReferenceID As String, ByVal strTipAmount As String)
            ' Passing Nothing as userState means this request cannot be singled out later through
            ' CancelAsync, and its completion args carry Nothing in UserState. A caller with
            ' several tip requests in flight that needs to tell the replies apart should use the
            ' overload that takes a state.
            Me.ApplyTipAsync(strName, strSiteId, strKey, strOriginalReferenceID, strTipAmount, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub ApplyTipAsync(ByVal strName As String, ByVal strSiteId As String, ByVal strKey As String, ByVal strOriginalReferenceID As String, ByVal strTipAmount As String, ByVal userState As Object)
            ' The delegate is created on the first call and stored, so later calls skip this
            ' branch and reuse the same instance.
            If (Me.ApplyTipOperationCompleted Is Nothing) Then
                Me.ApplyTipOperationCompleted = AddressOf Me.OnApplyTipOperationCompleted
            End If
            ' InvokeAsync returns at once while the request runs in the background. When it ends,
            ' the callback is posted through the synchronization context captured at this call. In
            ' a Windows Forms app, starting the call on the UI thread therefore brings the
            ' completion back to that thread. A non-null userState equal to one still pending on
            ' this instance is rejected by the base class.
            Me.InvokeAsync("ApplyTip", New Object() {strName, strSiteId, strKey, strOriginalReferenceID, strTipAmount}, Me.ApplyTipOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs once for each finished ApplyTipAsync request, whether it succeeded, failed or was
        ''' cancelled. The arg parameter is the InvokeCompletedEventArgs that the base class built
        ''' for that request.
        ''' </summary>
        Private Sub OnApplyTipOperationCompleted(ByVal arg As Object)
            ' ApplyTipCompletedEvent is the hidden delegate field Visual Basic creates for the
            ' ApplyTipCompleted event. When no handler is attached, the method returns without
            ' building event args and the reply, including any error, is dropped.
            If (Not (Me.ApplyTipCompletedEvent) Is Nothing) Then
                ' The cast holds because this method is reached only as the callback given to
                ' InvokeAsync, which passes this type.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are copied into the typed args
                ' unchanged. A failed or cancelled tip request still arrives here as a normal
                ' event rather than an exception, so handlers must check Error and Cancelled
                ' themselves.
                RaiseEvent ApplyTipCompleted(Me, New ApplyTipCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://merchantwarehouse.com/MerchantWARE/Client3_1/TransactionRetail/IssueBatch"& _ 
            "", RequestNamespace:="http://merchantwarehouse.com/MerchantWARE/Client3_1/TransactionRetail", ResponseNamespace:="http://merchantwarehouse.com/MerchantWARE/Client3_1/TransactionRetail", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function IssueBatch(ByVal strName As String, ByVal strSiteId As String, ByVal strKey As String) As RetailBatchStatusInfo2
            ' Closing a batch sends only the three credential strings. Every operation in this
            ' class opens its request with these same three values in the same order: strName,
            ' strSiteId, strKey.
            Dim results() As Object = Me.Invoke("IssueBatch", New Object() {strName, strSiteId, strKey})
            ' The batch reply is read as RetailBatchStatusInfo2, not the transaction status type
            ' the sale and tip calls use. Casting this result to RetailTransactionStatusInfo2
            ' would throw InvalidCastException.
            Return CType(results(0),RetailBatchStatusInfo2)
        End Function
        
        '''<remarks/>
        Public Overloads Sub IssueBatchAsync(ByVal strName As String, ByVal strSiteId As String, ByVal strKey As String)
            ' Forwards with Nothing as userState, so a batch started this way shows Nothing in
            ' UserState and cannot be cancelled by state.
            Me.IssueBatchAsync(strName, strSiteId, strKey, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub IssueBatchAsync(ByVal strName As String, ByVal strSiteId As String, ByVal strKey As String, ByVal userState As Object)
            ' Same lazy setup: after the first asynchronous batch call this test is always false
            ' for the life of the instance.
            If (Me.IssueBatchOperationCompleted Is Nothing) Then
                Me.IssueBatchOperationCompleted = AddressOf Me.OnIssueBatchOperationCompleted
            End If
            ' The operation name must be "IssueBatch", the synchronous method, because InvokeAsync
            ' looks up the SOAP metadata by that name and not by the name of this Async method.
            Me.InvokeAsync("IssueBatch", New Object() {strName, strSiteId, strKey}, Me.IssueBatchOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for IssueBatchAsync. It is called through the context captured when
        ''' the batch call started.
        ''' </summary>
        Private Sub OnIssueBatchOperationCompleted(ByVal arg As Object)
            ' With no IssueBatchCompleted subscribers, the batch outcome is discarded here with no
            ' trace.
            If (Not (Me.IssueBatchCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The batch args wrap the raw result array together with Error, Cancelled and
                ' UserState. A failed batch close reaches handlers as an ordinary event, never as
                ' an exception thrown from this method.
                RaiseEvent IssueBatchCompleted(Me, New IssueBatchCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://merchantwarehouse.com/MerchantWARE/Client3_1/TransactionRetail/IssueDebitS"& _ 
            "ale", RequestNamespace:="http://merchantwarehouse.com/MerchantWARE/Client3_1/TransactionRetail", ResponseNamespace:="http://merchantwarehouse.com/MerchantWARE/Client3_1/TransactionRetail", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function IssueDebitSale(ByVal strName As String, ByVal strSiteId As String, ByVal strKey As String, ByVal strOrderNumber As String, ByVal strAmount As String, ByVal strTrackData As String, ByVal strPINBlock As String, ByVal strKeySerialNumber As String, ByVal strCardHolder As String, ByVal strSurchargeDetail As String, ByVal strCashbackInfo As String, ByVal strAllowDuplicates As String, ByVal strRegisterNum As String) As RetailTransactionStatusInfo2
            ' Thirteen values go out in signature order. strTrackData, strPINBlock and
            ' strKeySerialNumber are passed through exactly as received, because no encoding,
            ' trimming or checking happens in this method.
            Dim results() As Object = Me.Invoke("IssueDebitSale", New Object() {strName, strSiteId, strKey, strOrderNumber, strAmount, strTrackData, strPINBlock, strKeySerialNumber, strCardHolder, strSurchargeDetail, strCashbackInfo, strAllowDuplicates, strRegisterNum})
            ' Debit sales return the same RetailTransactionStatusInfo2 type as ApplyTip, so one
            ' status-handling path can serve tips and every sale variant below.
            Return CType(results(0),RetailTransactionStatusInfo2)
        End Function
        
        '''<remarks/>
        Public Overloads Sub IssueDebitSaleAsync(ByVal strName As String, ByVal strSiteId As String, ByVal strKey As String, ByVal strOrderNumber As String, ByVal strAmount As String, ByVal strTrackData As String, ByVal strPINBlock As String, ByVal strKeySerialNumber As String, ByVal strCardHolder As String, ByVal strSurchargeDetail As String, ByVal strCashbackInfo As String, ByVal strAllowDuplicates As String, ByVal strRegisterNum As String)
            ' The short overload supplies Nothing for userState. Its completion cannot be told
            ' apart from another concurrent debit sale by state.
            Me.IssueDebitSaleAsync(strName, strSiteId, strKey, strOrderNumber, strAmount, strTrackData, strPINBlock, strKeySerialNumber, strCardHolder, strSurchargeDetail, strCashbackInfo, strAllowDuplicates, strRegisterNum, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub IssueDebitSaleAsync(ByVal strName As String, ByVal strSiteId As String, ByVal strKey As String, ByVal strOrderNumber As String, ByVal strAmount As String, ByVal strTrackData As String, ByVal strPINBlock As String, ByVal strKeySerialNumber As String, ByVal strCardHolder As String, ByVal strSurchargeDetail As String, ByVal strCashbackInfo As String, ByVal strAllowDuplicates As String, ByVal strRegisterNum As String, ByVal userState As Object)
            ' Lazily stores OnIssueDebitSaleOperationCompleted the first time any asynchronous
            ' debit sale is started on this instance.
            If (Me.IssueDebitSaleOperationCompleted Is Nothing) Then
                Me.IssueDebitSaleOperationCompleted = AddressOf Me.OnIssueDebitSaleOperationCompleted
            End If
            ' The array must match IssueDebitSale's parameter order exactly, because the base
            ' class maps values by position to that method's signature.
            Me.InvokeAsync("IssueDebitSale", New Object() {strName, strSiteId, strKey, strOrderNumber, strAmount, strTrackData, strPINBlock, strKeySerialNumber, strCardHolder, strSurchargeDetail, strCashbackInfo, strAllowDuplicates, strRegisterNum}, Me.IssueDebitSaleOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Receives the completion of every IssueDebitSaleAsync request, successful or not, on the
        ''' captured context.
        ''' </summary>
        Private Sub OnIssueDebitSaleOperationCompleted(ByVal arg As Object)
            ' Skips all work when nothing subscribes to IssueDebitSaleCompleted. In that case a
            ' sale that went through at the gateway leaves no result in the application.
            If (Not (Me.IssueDebitSaleCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The typed debit-sale args are built from the base args field by field, so Error
                ' and Cancelled reach the handler unchanged.
                RaiseEvent IssueDebitSaleCompleted(Me, New IssueDebitSaleCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://merchantwarehouse.com/MerchantWARE/Client3_1/TransactionRetail/IssueEncryp"& _ 
            "tedDebitSaleMagensa10", RequestNamespace:="http://merchantwarehouse.com/MerchantWARE/Client3_1/TransactionRetail", ResponseNamespace:="http://merchantwarehouse.com/MerchantWARE/Client3_1/TransactionRetail", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function IssueEncryptedDebitSaleMagensa10(ByVal strName As String, ByVal strSiteId As String, ByVal strKey As String, ByVal strOrderNumber As String, ByVal strAmount As String, ByVal strEncTrack1 As String, ByVal strEncTrack2 As String, ByVal strEncTrack3 As String, ByVal strKSN As String, ByVal strMPData As String, ByVal strMPStatus As String, ByVal strPINBlock As String, ByVal strKeySerialNumber As String, ByVal strCardHolder As String, ByVal strSurchargeDetail As String, ByVal strCashbackInfo As String, ByVal strAllowDuplicates As String, ByVal strRegisterNum As String) As RetailTransactionStatusInfo2
            ' Sends eighteen values. The first five and the last seven are the same as
            ' IssueDebitSale's, with strEncTrack1 through strMPStatus inserted between strAmount
            ' and strPINBlock in place of strTrackData. When adding or moving a parameter, keep
            ' the signature and this array in the same order.
            Dim results() As Object = Me.Invoke("IssueEncryptedDebitSaleMagensa10", New Object() {strName, strSiteId, strKey, strOrderNumber, strAmount, strEncTrack1, strEncTrack2, strEncTrack3, strKSN, strMPData, strMPStatus, strPINBlock, strKeySerialNumber, strCardHolder, strSurchargeDetail, strCashbackInfo, strAllowDuplicates, strRegisterNum})
            ' The encrypted variant returns the same status type as the plain debit sale, taken
            ' from the first result slot.
            Return CType(results(0),RetailTransactionStatusInfo2)
        End Function
        
        '''<remarks/>
        Public Overloads Sub IssueEncryptedDebitSaleMagensa10Async(ByVal strName As String, ByVal strSiteId As String, ByVal strKey As String, ByVal strOrderNumber As String, ByVal strAmount As String, ByVal strEncTrack1 As String, ByVal strEncTrack2 As String, ByVal strEncTrack3 As String, ByVal strKSN As String, ByVal strMPData As String, ByVal strMPStatus As String, ByVal strPINBlock As String, ByVal strKeySerialNumber As String, ByVal strCardHolder As String, ByVal strSurchargeDetail As String, ByVal strCashbackInfo As String, ByVal strAllowDuplicates As String, ByVal strRegisterNum As String)
            ' Forwards all eighteen values plus Nothing for userState to the full overload.
            Me.IssueEncryptedDebitSaleMagensa10Async(strName, strSiteId, strKey, strOrderNumber, strAmount, strEncTrack1, strEncTrack2, strEncTrack3, strKSN, strMPData, strMPStatus, strPINBlock, strKeySerialNumber, strCardHolder, strSurchargeDetail, strCashbackInfo, strAllowDuplicates, strRegisterNum, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub IssueEncryptedDebitSaleMagensa10Async(ByVal strName As String, ByVal strSiteId As String, ByVal strKey As String, ByVal strOrderNumber As String, ByVal strAmount As String, ByVal strEncTrack1 As String, ByVal strEncTrack2 As String, ByVal strEncTrack3 As String, ByVal strKSN As String, ByVal strMPData As String, ByVal strMPStatus As String, ByVal strPINBlock As String, ByVal strKeySerialNumber As String, ByVal strCardHolder As String, ByVal strSurchargeDetail As String, ByVal strCashbackInfo As String, ByVal strAllowDuplicates As String, ByVal strRegisterNum As String, ByVal userState As Object)
            ' First asynchronous Magensa10 call on this instance builds and stores the callback.
            If (Me.IssueEncryptedDebitSaleMagensa10OperationCompleted Is Nothing) Then
                Me.IssueEncryptedDebitSaleMagensa10OperationCompleted = AddressOf Me.OnIssueEncryptedDebitSaleMagensa10OperationCompleted
            End If
            ' The operation name "IssueEncryptedDebitSaleMagensa10" ties this request to the
            ' synchronous method's SOAP attribute. A misspelled name would make the base class
            ' fail to find the method.
            Me.InvokeAsync("IssueEncryptedDebitSaleMagensa10", New Object() {strName, strSiteId, strKey, strOrderNumber, strAmount, strEncTrack1, strEncTrack2, strEncTrack3, strKSN, strMPData, strMPStatus, strPINBlock, strKeySerialNumber, strCardHolder, strSurchargeDetail, strCashbackInfo, strAllowDuplicates, strRegisterNum}, Me.IssueEncryptedDebitSaleMagensa10OperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for the Magensa10 asynchronous sale. It is called once per request.
        ''' </summary>
        Private Sub OnIssueEncryptedDebitSaleMagensa10OperationCompleted(ByVal arg As Object)
            ' Does nothing when IssueEncryptedDebitSaleMagensa10Completed has no handlers.
            If (Not (Me.IssueEncryptedDebitSaleMagensa10CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises the Magensa10 completion with the result, error, cancellation flag and
                ' caller state copied from the base args.
                RaiseEvent IssueEncryptedDebitSaleMagensa10Completed(Me, New IssueEncryptedDebitSaleMagensa10CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://merchantwarehouse.com/MerchantWARE/Client3_1/TransactionRetail/IssueEncryp"& _ 
            "tedDebitSaleMagensa20", RequestNamespace:="http://merchantwarehouse.com/MerchantWARE/Client3_1/TransactionRetail", ResponseNamespace:="http://merchantwarehouse.com/MerchantWARE/Client3_1/TransactionRetail", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function IssueEncryptedDebitSaleMagensa20(ByVal strName As String, ByVal strSiteId As String, ByVal strKey As String, ByVal strOrderNumber As String, ByVal strAmount As String, ByVal strMaskTrack1 As String, ByVal strMaskTrack2 As String, ByVal strMaskTrack3 As String, ByVal strDeviceSN As String, ByVal strPINBlock As String, ByVal strKeySerialNumber As String, ByVal strSurchargeDetail As String, ByVal strCashbackInfo As String, ByVal strAllowDuplicates As String, ByVal strRegisterNum As String) As RetailTransactionStatusInfo2
            ' Fifteen values go out. The masked tracks and strDeviceSN replace the six
            ' encrypted-track fields, and strCardHolder is not sent at all, so this call cannot
            ' reuse the Magensa10 argument list.
            Dim results() As Object = Me.Invoke("IssueEncryptedDebitSaleMagensa20", New Object() {strName, strSiteId, strKey, strOrderNumber, strAmount, strMaskTrack1, strMaskTrack2, strMaskTrack3, strDeviceSN, strPINBlock, strKeySerialNumber, strSurchargeDetail, strCashbackInfo, strAllowDuplicates, strRegisterNum})
            ' Same first-slot cast to RetailTransactionStatusInfo2 as the other sale methods.
            Return CType(results(0),RetailTransactionStatusInfo2)
        End Function
        
        '''<remarks/>
        Public Overloads Sub IssueEncryptedDebitSaleMagensa20Async(ByVal strName As String, ByVal strSiteId As String, ByVal strKey As String, ByVal strOrderNumber As String, ByVal strAmount As String, ByVal strMaskTrack1 As String, ByVal strMaskTrack2 As String, ByVal strMaskTrack3 As String, ByVal strDeviceSN As String, ByVal strPINBlock As String, ByVal strKeySerialNumber As String, ByVal strSurchargeDetail As String, ByVal strCashbackInfo As String, ByVal strAllowDuplicates As String, ByVal strRegisterNum As String)
            ' Forwards with Nothing as userState, leaving this request uncancellable by state.
            Me.IssueEncryptedDebitSaleMagensa20Async(strName, strSiteId, strKey, strOrderNumber, strAmount, strMaskTrack1, strMaskTrack2, strMaskTrack3, strDeviceSN, strPINBlock, strKeySerialNumber, strSurchargeDetail, strCashbackInfo, strAllowDuplicates, strRegisterNum, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub IssueEncryptedDebitSaleMagensa20Async(ByVal strName As String, ByVal strSiteId As String, ByVal strKey As String, ByVal strOrderNumber As String, ByVal strAmount As String, ByVal strMaskTrack1 As String, ByVal strMaskTrack2 As String, ByVal strMaskTrack3 As String, ByVal strDeviceSN As String, ByVal strPINBlock As String, ByVal strKeySerialNumber As String, ByVal strSurchargeDetail As String, ByVal strCashbackInfo As String, ByVal strAllowDuplicates As String, ByVal strRegisterNum As String, ByVal userState As Object)
            ' Builds the Magensa20 callback once and keeps it for later calls.
            If (Me.IssueEncryptedDebitSaleMagensa20OperationCompleted Is Nothing) Then
                Me.IssueEncryptedDebitSaleMagensa20OperationCompleted = AddressOf Me.OnIssueEncryptedDebitSaleMagensa20OperationCompleted
            End If
            ' The array order must mirror IssueEncryptedDebitSaleMagensa20's signature, with
            ' strDeviceSN between strMaskTrack3 and strPINBlock.
            Me.InvokeAsync("IssueEncryptedDebitSaleMagensa20", New Object() {strName, strSiteId, strKey, strOrderNumber, strAmount, strMaskTrack1, strMaskTrack2, strMaskTrack3, strDeviceSN, strPINBlock, strKeySerialNumber, strSurchargeDetail, strCashbackInfo, strAllowDuplicates, strRegisterNum}, Me.IssueEncryptedDebitSaleMagensa20OperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs when a Magensa20 request finishes, including on error or cancellation.
        ''' </summary>
        Private Sub OnIssueEncryptedDebitSaleMagensa20OperationCompleted(ByVal arg As Object)
            If (Not (Me.IssueEncryptedDebitSaleMagensa20CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Handlers get the Magensa20 args with Error set instead of an exception, so a
                ' failed sale has to be detected there.
                RaiseEvent IssueEncryptedDebitSaleMagensa20Completed(Me, New IssueEncryptedDebitSaleMagensa20CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://merchantwarehouse.com/MerchantWARE/Client3_1/TransactionRetail/IssueEncryp"& _ 
            "tedDebitSaleMagTek10", RequestNamespace:="http://merchantwarehouse.com/MerchantWARE/Client3_1/TransactionRetail", ResponseNamespace:="http://merchantwarehouse.com/MerchantWARE/Client3_1/TransactionRetail", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function IssueEncryptedDebitSaleMagTek10(ByVal strName As String, ByVal strSiteId As String, ByVal strKey As String, ByVal strOrderNumber As String, ByVal strAmount As String, ByVal strEncTrack1 As String, ByVal strEncTrack2 As String, ByVal strEncTrack3 As String, ByVal strKSN As String, ByVal strMPData As String, ByVal strMPStatus As String, ByVal strPINBlock As String, ByVal strKeySerialNumber As String, ByVal strCardHolder As String, ByVal strSurchargeDetail As String, ByVal strCashbackInfo As String, ByVal strAllowDuplicates As String, ByVal strRegisterNum As String) As RetailTransactionStatusInfo2
            ' Same parameter list and order as IssueEncryptedDebitSaleMagensa10, and only the
            ' operation name differs. Passing the other name string here would send the same data
            ' to the other operation.
            Dim results() As Object = Me.Invoke("IssueEncryptedDebitSaleMagTek10", New Object() {strName, strSiteId, strKey, strOrderNumber, strAmount, strEncTrack1, strEncTrack2, strEncTrack3, strKSN, strMPData, strMPStatus, strPINBlock, strKeySerialNumber, strCardHolder, strSurchargeDetail, strCashbackInfo, strAllowDuplicates, strRegisterNum})
            ' Returns the sale status from the first result slot, or Nothing if the response held
            ' no element.
            Return CType(results(0),RetailTransactionStatusInfo2)
        End Function
        
        '''<remarks/>
        Public Overloads Sub IssueEncryptedDebitSaleMagTek10Async(ByVal strName As String, ByVal strSiteId As String, ByVal strKey As String, ByVal strOrderNumber As String, ByVal strAmount As String, ByVal strEncTrack1 As String, ByVal strEncTrack2 As String, ByVal strEncTrack3 As String, ByVal strKSN As String, ByVal strMPData As String, ByVal strMPStatus As String, ByVal strPINBlock As String, ByVal strKeySerialNumber As String, ByVal strCardHolder As String, ByVal strSurchargeDetail As String, ByVal strCashbackInfo As String, ByVal strAllowDuplicates As String, ByVal strRegisterNum As String)
            ' Supplies Nothing for userState and delegates to the full MagTek10 overload.
            Me.IssueEncryptedDebitSaleMagTek10Async(strName, strSiteId, strKey, strOrderNumber, strAmount, strEncTrack1, strEncTrack2, strEncTrack3, strKSN, strMPData, strMPStatus, strPINBlock, strKeySerialNumber, strCardHolder, strSurchargeDetail, strCashbackInfo, strAllowDuplicates, strRegisterNum, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub IssueEncryptedDebitSaleMagTek10Async(ByVal strName As String, ByVal strSiteId As String, ByVal strKey As String, ByVal strOrderNumber As String, ByVal strAmount As String, ByVal strEncTrack1 As String, ByVal strEncTrack2 As String, ByVal strEncTrack3 As String, ByVal strKSN As String, ByVal strMPData As String, ByVal strMPStatus As String, ByVal strPINBlock As String, ByVal strKeySerialNumber As String, ByVal strCardHolder As String, ByVal strSurchargeDetail As String, ByVal strCashbackInfo As String, ByVal strAllowDuplicates As String, ByVal strRegisterNum As String, ByVal userState As Object)
            ' Lazily stores OnIssueEncryptedDebitSaleMagTek10OperationCompleted on the first
            ' asynchronous MagTek10 call.
            If (Me.IssueEncryptedDebitSaleMagTek10OperationCompleted Is Nothing) Then
                Me.IssueEncryptedDebitSaleMagTek10OperationCompleted = AddressOf Me.OnIssueEncryptedDebitSaleMagTek10OperationCompleted
            End If
            ' Starts the MagTek10 request in the background, and control returns to the caller
            ' before the gateway answers.
            Me.InvokeAsync("IssueEncryptedDebitSaleMagTek10", New Object() {strName, strSiteId, strKey, strOrderNumber, strAmount, strEncTrack1, strEncTrack2, strEncTrack3, strKSN, strMPData, strMPStatus, strPINBlock, strKeySerialNumber, strCardHolder, strSurchargeDetail, strCashbackInfo, strAllowDuplicates, strRegisterNum}, Me.IssueEncryptedDebitSaleMagTek10OperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for MagTek10 requests, posted through the context captured when the
        ''' call started.
        ''' </summary>
        Private Sub OnIssueEncryptedDebitSaleMagTek10OperationCompleted(ByVal arg As Object)
            If (Not (Me.IssueEncryptedDebitSaleMagTek10CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises IssueEncryptedDebitSaleMagTek10Completed only when a subscriber exists,
                ' passing the base args' four values through unchanged.
                RaiseEvent IssueEncryptedDebitSaleMagTek10Completed(Me, New IssueEncryptedDebitSaleMagTek10CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://merchantwarehouse.com/MerchantWARE/Client3_1/TransactionRetail/IssueEncryp"& _ 
            "tedDebitSaleMagTek20", RequestNamespace:="http://merchantwarehouse.com/MerchantWARE/Client3_1/TransactionRetail", ResponseNamespace:="http://merchantwarehouse.com/MerchantWARE/Client3_1/TransactionRetail", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function IssueEncryptedDebitSaleMagTek20(ByVal strName As String, ByVal strSiteId As String, ByVal strKey As String, ByVal strOrderNumber As String, ByVal strAmount As String, ByVal strMaskTrack1 As String, ByVal strMaskTrack2 As String, ByVal strMaskTrack3 As String, ByVal strDeviceSN As String, ByVal strPINBlock As String, ByVal strKeySerialNumber As String, ByVal strSurchargeDetail As String, ByVal strCashbackInfo As String, ByVal strAllowDuplicates As String, ByVal strRegisterNum As String) As RetailTransactionStatusInfo2
            ' Same fifteen-value layout as IssueEncryptedDebitSaleMagensa20: masked tracks and
            ' device serial, with no card holder.
            Dim results() As Object = Me.Invoke("IssueEncryptedDebitSaleMagTek20", New Object() {strName, strSiteId, strKey, strOrderNumber, strAmount, strMaskTrack1, strMaskTrack2, strMaskTrack3, strDeviceSN, strPINBlock, strKeySerialNumber, strSurchargeDetail, strCashbackInfo, strAllowDuplicates, strRegisterNum})
            ' Returns the first result slot cast to the shared transaction status type.
            Return CType(results(0),RetailTransactionStatusInfo2)
        End Function
        
        '''<remarks/>
        Public Overloads Sub IssueEncryptedDebitSaleMagTek20Async(ByVal strName As String, ByVal strSiteId As String, ByVal strKey As String, ByVal strOrderNumber As String, ByVal strAmount As String, ByVal strMaskTrack1 As String, ByVal strMaskTrack2 As String, ByVal strMaskTrack3 As String, ByVal strDeviceSN As String, ByVal strPINBlock As String, ByVal strKeySerialNumber As String, ByVal strSurchargeDetail As String, ByVal strCashbackInfo As String, ByVal strAllowDuplicates As String, ByVal strRegisterNum As String)
            ' The short overload passes Nothing for userState, so concurrent MagTek20 sales cannot
            ' be told apart by state.
            Me.IssueEncryptedDebitSaleMagTek20Async(strName, strSiteId, strKey, strOrderNumber, strAmount, strMaskTrack1, strMaskTrack2, strMaskTrack3, strDeviceSN, strPINBlock, strKeySerialNumber, strSurchargeDetail, strCashbackInfo, strAllowDuplicates, strRegisterNum, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub IssueEncryptedDebitSaleMagTek20Async(ByVal strName As String, ByVal strSiteId As String, ByVal strKey As String, ByVal strOrderNumber As String, ByVal strAmount As String, ByVal strMaskTrack1 As String, ByVal strMaskTrack2 As String, ByVal strMaskTrack3 As String, ByVal strDeviceSN As String, ByVal strPINBlock As String, ByVal strKeySerialNumber As String, ByVal strSurchargeDetail As String, ByVal strCashbackInfo As String, ByVal strAllowDuplicates As String, ByVal strRegisterNum As String, ByVal userState As Object)
            ' Creates the MagTek20 callback on first use, and later calls reuse it.
            If (Me.IssueEncryptedDebitSaleMagTek20OperationCompleted Is Nothing) Then
                Me.IssueEncryptedDebitSaleMagTek20OperationCompleted = AddressOf Me.OnIssueEncryptedDebitSaleMagTek20OperationCompleted
            End If
            ' Uses the operation name "IssueEncryptedDebitSaleMagTek20" so the base class picks up
            ' that method's SOAP action and namespaces.
            Me.InvokeAsync("IssueEncryptedDebitSaleMagTek20", New Object() {strName, strSiteId, strKey, strOrderNumber, strAmount, strMaskTrack1, strMaskTrack2, strMaskTrack3, strDeviceSN, strPINBlock, strKeySerialNumber, strSurchargeDetail, strCashbackInfo, strAllowDuplicates, strRegisterNum}, Me.IssueEncryptedDebitSaleMagTek20OperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Called once per finished MagTek20 request, whatever its outcome.
        ''' </summary>
        Private Sub OnIssueEncryptedDebitSaleMagTek20OperationCompleted(ByVal arg As Object)
            If (Not (Me.IssueEncryptedDebitSaleMagTek20CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Builds the MagTek20 completion args from the base args and raises the event.
                ' Handlers must read Error and Cancelled before they trust any result.
                RaiseEvent IssueEncryptedDebitSaleMagTek20Completed(Me, New IssueEncryptedDebitSaleMagTek20CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
    End Class
    
End Namespace
