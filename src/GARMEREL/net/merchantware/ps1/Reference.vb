Option Strict Off
Option Explicit On

Imports RM
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace net.merchantware.ps1
    
    Partial Public Class TXRetail31
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://merchantwarehouse.com/MerchantWARE/Client3_1/TransactionRetail/IssueSwipedEB"& _ 
            "TFoodStampRefund", RequestNamespace:="http://merchantwarehouse.com/MerchantWARE/Client3_1/TransactionRetail", ResponseNamespace:="http://merchantwarehouse.com/MerchantWARE/Client3_1/TransactionRetail", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function IssueSwipedEBTFoodStampRefund(ByVal strName As String, ByVal strSiteId As String, ByVal strKey As String, ByVal strOrderNumber As String, ByVal strAmount As String, ByVal strTrackData As String, ByVal strPINBlock As String, ByVal strKeySerialNumber As String, ByVal strOverrideCardHolder As String, ByVal strSurchargeDetail As String) As RetailEBTStatusInfo1
            ' Invoke blocks the calling thread until the gateway answers. The array is serialized
            ' positionally against this method's parameter list, so its order must match the
            ' signature exactly. A SOAP fault from the service surfaces as a SoapException, and a
            ' network failure surfaces as a WebException, so callers must catch both. On a Windows
            ' Forms UI thread the form freezes for the whole round trip.
            Dim results() As Object = Me.Invoke("IssueSwipedEBTFoodStampRefund", New Object() {strName, strSiteId, strKey, strOrderNumber, strAmount, strTrackData, strPINBlock, strKeySerialNumber, strOverrideCardHolder, strSurchargeDetail})
            ' The wrapped response carries a single return element, which lands in results(0). If
            ' that element was absent, the cast yields Nothing, so callers should check the result
            ' before reading ApprovalStatus.
            Return CType(results(0),RetailEBTStatusInfo1)
        End Function
        
        '''<remarks/>
        Public Overloads Sub IssueSwipedEBTFoodStampRefundAsync(ByVal strName As String, ByVal strSiteId As String, ByVal strKey As String, ByVal strOrderNumber As String, ByVal strAmount As String, ByVal strTrackData As String, ByVal strPINBlock As String, ByVal strKeySerialNumber As String, ByVal strOverrideCardHolder As String, ByVal strSurchargeDetail As String)
            ' Passes Nothing as userState. The base class needs a distinct userState for each
            ' operation outstanding at the same time, so overlapping refunds started through this
            ' overload conflict with each other. Use the overload that takes userState to run
            ' several calls at once or to tell their completions apart.
            Me.IssueSwipedEBTFoodStampRefundAsync(strName, strSiteId, strKey, strOrderNumber, strAmount, strTrackData, strPINBlock, strKeySerialNumber, strOverrideCardHolder, strSurchargeDetail, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub IssueSwipedEBTFoodStampRefundAsync(ByVal strName As String, ByVal strSiteId As String, ByVal strKey As String, ByVal strOrderNumber As String, ByVal strAmount As String, ByVal strTrackData As String, ByVal strPINBlock As String, ByVal strKeySerialNumber As String, ByVal strOverrideCardHolder As String, ByVal strSurchargeDetail As String, ByVal userState As Object)
            ' The delegate is created only once per instance, on the first asynchronous refund.
            ' This check and the assignment below are not locked, so starting the first call from
            ' two threads at once could bind it twice, which is harmless because both delegates
            ' target the same method.
            If (Me.IssueSwipedEBTFoodStampRefundOperationCompleted Is Nothing) Then
                Me.IssueSwipedEBTFoodStampRefundOperationCompleted = AddressOf Me.OnIssueSwipedEBTFoodStampRefundOperationCompleted
            End If
            ' Returns at once without waiting for the gateway. The base class captures the
            ' caller's synchronization context, so when this is started from a UI thread the
            ' completion callback, and therefore the event, runs back on that UI thread.
            Me.InvokeAsync("IssueSwipedEBTFoodStampRefund", New Object() {strName, strSiteId, strKey, strOrderNumber, strAmount, strTrackData, strPINBlock, strKeySerialNumber, strOverrideCardHolder, strSurchargeDetail}, Me.IssueSwipedEBTFoodStampRefundOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Invoked by the base class when a background refund finishes, fails or is cancelled. The
        ''' argument is always the InvokeCompletedEventArgs the base class builds, which is why the
        ''' cast below does not check its type.
        ''' </summary>
        Private Sub OnIssueSwipedEBTFoodStampRefundOperationCompleted(ByVal arg As Object)
            ' If no handler is attached, the outcome is dropped without notice. That includes an
            ' approval, a decline or a transport error, so a handler must be subscribed before the
            ' Async call is made.
            If (Not (Me.IssueSwipedEBTFoodStampRefundCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are passed through unchanged. When Error
                ' is set, Results holds no usable status object, so handlers should test Error and
                ' Cancelled before reading the result.
                RaiseEvent IssueSwipedEBTFoodStampRefundCompleted(Me, New IssueSwipedEBTFoodStampRefundCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://merchantwarehouse.com/MerchantWARE/Client3_1/TransactionRetail/IssueSwipedEB"& _ 
            "TFoodStampSale", RequestNamespace:="http://merchantwarehouse.com/MerchantWARE/Client3_1/TransactionRetail", ResponseNamespace:="http://merchantwarehouse.com/MerchantWARE/Client3_1/TransactionRetail", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function IssueSwipedEBTFoodStampSale(ByVal strName As String, ByVal strSiteId As String, ByVal strKey As String, ByVal strOrderNumber As String, ByVal strAmount As String, ByVal strTrackData As String, ByVal strPINBlock As String, ByVal strKeySerialNumber As String, ByVal strOverrideCardHolder As String, ByVal strSurchargeDetail As String, ByVal strAllowDuplicates As String) As RetailEBTStatusInfo1
            ' Same blocking round trip as the refund call, with one extra trailing element,
            ' strAllowDuplicates. Its position after strSurchargeDetail must match both the
            ' signature and the array in the asynchronous overload.
            Dim results() As Object = Me.Invoke("IssueSwipedEBTFoodStampSale", New Object() {strName, strSiteId, strKey, strOrderNumber, strAmount, strTrackData, strPINBlock, strKeySerialNumber, strOverrideCardHolder, strSurchargeDetail, strAllowDuplicates})
            ' The sale and the refund both return the EBT-specific status type, which carries the
            ' card balance and basis that the plain retail status lacks.
            Return CType(results(0),RetailEBTStatusInfo1)
        End Function
        
        '''<remarks/>
        Public Overloads Sub IssueSwipedEBTFoodStampSaleAsync(ByVal strName As String, ByVal strSiteId As String, ByVal strKey As String, ByVal strOrderNumber As String, ByVal strAmount As String, ByVal strTrackData As String, ByVal strPINBlock As String, ByVal strKeySerialNumber As String, ByVal strOverrideCardHolder As String, ByVal strSurchargeDetail As String, ByVal strAllowDuplicates As String)
            ' Delegates with a Nothing userState. Only one such EBT sale can be outstanding at a
            ' time on this instance, and its completion event cannot be matched to a particular
            ' order through UserState.
            Me.IssueSwipedEBTFoodStampSaleAsync(strName, strSiteId, strKey, strOrderNumber, strAmount, strTrackData, strPINBlock, strKeySerialNumber, strOverrideCardHolder, strSurchargeDetail, strAllowDuplicates, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub IssueSwipedEBTFoodStampSaleAsync(ByVal strName As String, ByVal strSiteId As String, ByVal strKey As String, ByVal strOrderNumber As String, ByVal strAmount As String, ByVal strTrackData As String, ByVal strPINBlock As String, ByVal strKeySerialNumber As String, ByVal strOverrideCardHolder As String, ByVal strSurchargeDetail As String, ByVal strAllowDuplicates As String, ByVal userState As Object)
            ' Binds the sale callback on first use. Each operation keeps its own callback field,
            ' so completions are routed to the matching event and never cross over to the refund
            ' event.
            If (Me.IssueSwipedEBTFoodStampSaleOperationCompleted Is Nothing) Then
                Me.IssueSwipedEBTFoodStampSaleOperationCompleted = AddressOf Me.OnIssueSwipedEBTFoodStampSaleOperationCompleted
            End If
            ' The argument array here must list the same eleven values in the same order as the
            ' blocking IssueSwipedEBTFoodStampSale. If a parameter is added to one and not the
            ' other, the two paths send different requests.
            Me.InvokeAsync("IssueSwipedEBTFoodStampSale", New Object() {strName, strSiteId, strKey, strOrderNumber, strAmount, strTrackData, strPINBlock, strKeySerialNumber, strOverrideCardHolder, strSurchargeDetail, strAllowDuplicates}, Me.IssueSwipedEBTFoodStampSaleOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs when a background EBT sale completes, by whatever route: success, fault or
        ''' cancellation.
        ''' </summary>
        Private Sub OnIssueSwipedEBTFoodStampSaleOperationCompleted(ByVal arg As Object)
            ' A background sale with no subscribed handler leaves the caller no way to learn
            ' whether the card was charged. Subscribe first, or use the blocking call instead.
            If (Not (Me.IssueSwipedEBTFoodStampSaleCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The event args receive the raw Results array along with the error, the cancel
                ' flag and the caller's state object, so a handler can correlate the outcome with
                ' the order that started it.
                RaiseEvent IssueSwipedEBTFoodStampSaleCompleted(Me, New IssueSwipedEBTFoodStampSaleCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://merchantwarehouse.com/MerchantWARE/Client3_1/TransactionRetail/IssueSwipedLe"& _ 
            "vel2Sale", RequestNamespace:="http://merchantwarehouse.com/MerchantWARE/Client3_1/TransactionRetail", ResponseNamespace:="http://merchantwarehouse.com/MerchantWARE/Client3_1/TransactionRetail", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function IssueSwipedLevel2Sale(ByVal strName As String, ByVal strSiteId As String, ByVal strKey As String, ByVal strOrderNumber As String, ByVal strAmount As String, ByVal strTrackData As String, ByVal strCustomerCode As String, ByVal strPurchaseOrderNumber As String, ByVal strTaxAmount As String, ByVal strAllowDuplicates As String, ByVal strRegisterNum As String, ByVal strTransactionId As String, ByVal strEntryMode As String) As RetailLevel2TransactionStatusInfo2
            ' Sends thirteen values in the order shown. Customer code, purchase order number and
            ' tax amount sit between the track data and the duplicate flag. Every value, tax
            ' included, travels as text, so its formatting, such as decimal places, is left
            ' entirely to the caller.
            Dim results() As Object = Me.Invoke("IssueSwipedLevel2Sale", New Object() {strName, strSiteId, strKey, strOrderNumber, strAmount, strTrackData, strCustomerCode, strPurchaseOrderNumber, strTaxAmount, strAllowDuplicates, strRegisterNum, strTransactionId, strEntryMode})
            ' Level 2 sales return their own status type, distinct from
            ' RetailTransactionStatusInfo2. Callers cannot share result-handling code with the
            ' plain sale unless they map the fields themselves.
            Return CType(results(0),RetailLevel2TransactionStatusInfo2)
        End Function
        
        '''<remarks/>
        Public Overloads Sub IssueSwipedLevel2SaleAsync(ByVal strName As String, ByVal strSiteId As String, ByVal strKey As String, ByVal strOrderNumber As String, ByVal strAmount As String, ByVal strTrackData As String, ByVal strCustomerCode As String, ByVal strPurchaseOrderNumber As String, ByVal strTaxAmount As String, ByVal strAllowDuplicates As String, ByVal strRegisterNum As String, ByVal strTransactionId As String, ByVal strEntryMode As String)
            ' Convenience overload with a Nothing userState. The same single-outstanding-call
            ' limit applies as for the other parameterless-state overloads.
            Me.IssueSwipedLevel2SaleAsync(strName, strSiteId, strKey, strOrderNumber, strAmount, strTrackData, strCustomerCode, strPurchaseOrderNumber, strTaxAmount, strAllowDuplicates, strRegisterNum, strTransactionId, strEntryMode, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub IssueSwipedLevel2SaleAsync(ByVal strName As String, ByVal strSiteId As String, ByVal strKey As String, ByVal strOrderNumber As String, ByVal strAmount As String, ByVal strTrackData As String, ByVal strCustomerCode As String, ByVal strPurchaseOrderNumber As String, ByVal strTaxAmount As String, ByVal strAllowDuplicates As String, ByVal strRegisterNum As String, ByVal strTransactionId As String, ByVal strEntryMode As String, ByVal userState As Object)
            ' Lazily binds the Level 2 completion callback. Until this runs once,
            ' IssueSwipedLevel2SaleOperationCompleted is Nothing.
            If (Me.IssueSwipedLevel2SaleOperationCompleted Is Nothing) Then
                Me.IssueSwipedLevel2SaleOperationCompleted = AddressOf Me.OnIssueSwipedLevel2SaleOperationCompleted
            End If
            ' Queues the Level 2 request. Its parameter array must stay in step with
            ' IssueSwipedLevel2Sale, because both feed the same service operation name.
            Me.InvokeAsync("IssueSwipedLevel2Sale", New Object() {strName, strSiteId, strKey, strOrderNumber, strAmount, strTrackData, strCustomerCode, strPurchaseOrderNumber, strTaxAmount, strAllowDuplicates, strRegisterNum, strTransactionId, strEntryMode}, Me.IssueSwipedLevel2SaleOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for background Level 2 sales.
        ''' </summary>
        Private Sub OnIssueSwipedLevel2SaleOperationCompleted(ByVal arg As Object)
            ' With no handler attached, a finished Level 2 sale raises nothing and its result is
            ' lost.
            If (Not (Me.IssueSwipedLevel2SaleCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Hands the completion data to subscribers on the context captured when
                ' IssueSwipedLevel2SaleAsync was called.
                RaiseEvent IssueSwipedLevel2SaleCompleted(Me, New IssueSwipedLevel2SaleCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://merchantwarehouse.com/MerchantWARE/Client3_1/TransactionRetail/IssueSwipedPr"& _ 
            "eAuth", RequestNamespace:="http://merchantwarehouse.com/MerchantWARE/Client3_1/TransactionRetail", ResponseNamespace:="http://merchantwarehouse.com/MerchantWARE/Client3_1/TransactionRetail", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function IssueSwipedPreAuth(ByVal strName As String, ByVal strSiteId As String, ByVal strKey As String, ByVal strOrderNumber As String, ByVal strAmount As String, ByVal strTrackData As String, ByVal strAllowDuplicates As String, ByVal strRegisterNum As String, ByVal strTransactionId As String, ByVal strEntryMode As String) As RetailTransactionStatusInfo2
            ' Pre-authorisation sends exactly the same ten values, in the same order, as
            ' IssueSwipedSale. Only the operation name differs, so it is the name alone that
            ' decides whether funds are held or captured.
            Dim results() As Object = Me.Invoke("IssueSwipedPreAuth", New Object() {strName, strSiteId, strKey, strOrderNumber, strAmount, strTrackData, strAllowDuplicates, strRegisterNum, strTransactionId, strEntryMode})
            ' A pre-authorisation returns the same status type as a sale, so the result object
            ' alone does not reveal which operation produced it. Callers have to remember which
            ' call they made.
            Return CType(results(0),RetailTransactionStatusInfo2)
        End Function
        
        '''<remarks/>
        Public Overloads Sub IssueSwipedPreAuthAsync(ByVal strName As String, ByVal strSiteId As String, ByVal strKey As String, ByVal strOrderNumber As String, ByVal strAmount As String, ByVal strTrackData As String, ByVal strAllowDuplicates As String, ByVal strRegisterNum As String, ByVal strTransactionId As String, ByVal strEntryMode As String)
            ' Starts a background pre-authorisation with no userState, which allows only one such
            ' call to be outstanding on this instance at a time.
            Me.IssueSwipedPreAuthAsync(strName, strSiteId, strKey, strOrderNumber, strAmount, strTrackData, strAllowDuplicates, strRegisterNum, strTransactionId, strEntryMode, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub IssueSwipedPreAuthAsync(ByVal strName As String, ByVal strSiteId As String, ByVal strKey As String, ByVal strOrderNumber As String, ByVal strAmount As String, ByVal strTrackData As String, ByVal strAllowDuplicates As String, ByVal strRegisterNum As String, ByVal strTransactionId As String, ByVal strEntryMode As String, ByVal userState As Object)
            ' Binds the pre-authorisation callback once and reuses it for every later background
            ' pre-authorisation.
            If (Me.IssueSwipedPreAuthOperationCompleted Is Nothing) Then
                Me.IssueSwipedPreAuthOperationCompleted = AddressOf Me.OnIssueSwipedPreAuthOperationCompleted
            End If
            ' The operation name passed here must match the one in the blocking method. A mismatch
            ' would run a different gateway action from the same parameters.
            Me.InvokeAsync("IssueSwipedPreAuth", New Object() {strName, strSiteId, strKey, strOrderNumber, strAmount, strTrackData, strAllowDuplicates, strRegisterNum, strTransactionId, strEntryMode}, Me.IssueSwipedPreAuthOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Receives completion of a background pre-authorisation.
        ''' </summary>
        Private Sub OnIssueSwipedPreAuthOperationCompleted(ByVal arg As Object)
            ' The event's backing field is Nothing when no handler is subscribed, and in that case
            ' the completion is skipped entirely.
            If (Not (Me.IssueSwipedPreAuthCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Forwards the outcome to IssueSwipedPreAuthCompleted subscribers. A cancelled
                ' call still arrives here, with Cancelled set to True.
                RaiseEvent IssueSwipedPreAuthCompleted(Me, New IssueSwipedPreAuthCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://merchantwarehouse.com/MerchantWARE/Client3_1/TransactionRetail/IssueSwipedSa"& _ 
            "le", RequestNamespace:="http://merchantwarehouse.com/MerchantWARE/Client3_1/TransactionRetail", ResponseNamespace:="http://merchantwarehouse.com/MerchantWARE/Client3_1/TransactionRetail", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function IssueSwipedSale(ByVal strName As String, ByVal strSiteId As String, ByVal strKey As String, ByVal strOrderNumber As String, ByVal strAmount As String, ByVal strTrackData As String, ByVal strAllowDuplicates As String, ByVal strRegisterNum As String, ByVal strTransactionId As String, ByVal strEntryMode As String) As RetailTransactionStatusInfo2
            ' Blocking swiped sale. strAllowDuplicates, strRegisterNum, strTransactionId and
            ' strEntryMode follow the track data in that order, and every amount and flag is sent
            ' as a string exactly as the caller supplied it.
            Dim results() As Object = Me.Invoke("IssueSwipedSale", New Object() {strName, strSiteId, strKey, strOrderNumber, strAmount, strTrackData, strAllowDuplicates, strRegisterNum, strTransactionId, strEntryMode})
            ' Returns the gateway's status for the sale, or Nothing if the response carried no
            ' result element.
            Return CType(results(0),RetailTransactionStatusInfo2)
        End Function
        
        '''<remarks/>
        Public Overloads Sub IssueSwipedSaleAsync(ByVal strName As String, ByVal strSiteId As String, ByVal strKey As String, ByVal strOrderNumber As String, ByVal strAmount As String, ByVal strTrackData As String, ByVal strAllowDuplicates As String, ByVal strRegisterNum As String, ByVal strTransactionId As String, ByVal strEntryMode As String)
            ' Background sale with no userState. A second overlapping call made through this
            ' overload conflicts with the first in the base class.
            Me.IssueSwipedSaleAsync(strName, strSiteId, strKey, strOrderNumber, strAmount, strTrackData, strAllowDuplicates, strRegisterNum, strTransactionId, strEntryMode, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub IssueSwipedSaleAsync(ByVal strName As String, ByVal strSiteId As String, ByVal strKey As String, ByVal strOrderNumber As String, ByVal strAmount As String, ByVal strTrackData As String, ByVal strAllowDuplicates As String, ByVal strRegisterNum As String, ByVal strTransactionId As String, ByVal strEntryMode As String, ByVal userState As Object)
            ' Binds the sale callback the first time any background sale is started on this
            ' instance.
            If (Me.IssueSwipedSaleOperationCompleted Is Nothing) Then
                Me.IssueSwipedSaleOperationCompleted = AddressOf Me.OnIssueSwipedSaleOperationCompleted
            End If
            ' Queues the sale and returns immediately. The outcome arrives only through
            ' IssueSwipedSaleCompleted, so the caller must not treat the sale as done when this
            ' method returns.
            Me.InvokeAsync("IssueSwipedSale", New Object() {strName, strSiteId, strKey, strOrderNumber, strAmount, strTrackData, strAllowDuplicates, strRegisterNum, strTransactionId, strEntryMode}, Me.IssueSwipedSaleOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for background swiped sales.
        ''' </summary>
        Private Sub OnIssueSwipedSaleOperationCompleted(ByVal arg As Object)
            ' Skips raising when nothing is subscribed, so an unattended background sale gives no
            ' feedback at all.
            If (Not (Me.IssueSwipedSaleCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises the sale event with the gateway's results, any error, the cancel flag and
                ' the caller's state object.
                RaiseEvent IssueSwipedSaleCompleted(Me, New IssueSwipedSaleCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://merchantwarehouse.com/MerchantWARE/Client3_1/TransactionRetail/IssueVoid", RequestNamespace:="http://merchantwarehouse.com/MerchantWARE/Client3_1/TransactionRetail", ResponseNamespace:="http://merchantwarehouse.com/MerchantWARE/Client3_1/TransactionRetail", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function IssueVoid(ByVal strName As String, ByVal strSiteId As String, ByVal strKey As String, ByVal strOriginalReferenceID As String, ByVal strRegisterNum As String, ByVal strTransactionId As String) As RetailTransactionStatusInfo2
            ' Void needs only credentials, strOriginalReferenceID, the register number and the
            ' transaction id. It carries no amount or card data, so the gateway identifies the
            ' transaction to void purely from the reference value passed in.
            Dim results() As Object = Me.Invoke("IssueVoid", New Object() {strName, strSiteId, strKey, strOriginalReferenceID, strRegisterNum, strTransactionId})
            ' Returns the same status type as a sale or pre-authorisation, so the same handling
            ' code can read ApprovalStatus and ReferenceID from a void.
            Return CType(results(0),RetailTransactionStatusInfo2)
        End Function
        
        '''<remarks/>
        Public Overloads Sub IssueVoidAsync(ByVal strName As String, ByVal strSiteId As String, ByVal strKey As String, ByVal strOriginalReferenceID As String, ByVal strRegisterNum As String, ByVal strTransactionId As String)
            ' Background void with no userState. Only one such void can be outstanding at a time
            ' on this instance.
            Me.IssueVoidAsync(strName, strSiteId, strKey, strOriginalReferenceID, strRegisterNum, strTransactionId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub IssueVoidAsync(ByVal strName As String, ByVal strSiteId As String, ByVal strKey As String, ByVal strOriginalReferenceID As String, ByVal strRegisterNum As String, ByVal strTransactionId As String, ByVal userState As Object)
            ' Binds the void callback once, on the first background void.
            If (Me.IssueVoidOperationCompleted Is Nothing) Then
                Me.IssueVoidOperationCompleted = AddressOf Me.OnIssueVoidOperationCompleted
            End If
            ' Queues the void with the same six values, in the same order, as the blocking
            ' IssueVoid.
            Me.InvokeAsync("IssueVoid", New Object() {strName, strSiteId, strKey, strOriginalReferenceID, strRegisterNum, strTransactionId}, Me.IssueVoidOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for background voids.
        ''' </summary>
        Private Sub OnIssueVoidOperationCompleted(ByVal arg As Object)
            ' With no subscriber, the void still runs at the gateway, but its result is never
            ' delivered.
            If (Not (Me.IssueVoidCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Delivers the void outcome to IssueVoidCompleted subscribers.
                RaiseEvent IssueVoidCompleted(Me, New IssueVoidCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            ' Cancels the pending operation that was started with this same userState object. That
            ' operation's completion then arrives with Cancelled set to True. Because the method
            ' shadows rather than overrides, a call made through a base-class reference goes
            ' straight to the base method, with the same effect.
            MyBase.CancelAsync(userState)
        End Sub
        
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            ' A Nothing or empty URL returns False before any parsing takes place.
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            ' A relative or malformed URL makes the Uri constructor throw UriFormatException, so a
            ' bad string here raises an exception rather than returning False.
            Dim wsUri As System.Uri = New System.Uri(url)
            ' Both conditions must hold: the port alone, or the host alone, is not enough to
            ' return True.
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            Return false
        End Function
        
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://merchantwarehouse.com/MerchantWARE/Client3_1/TransactionRetail"),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RetailTransactionStatusInfo2))>  _
    Public Class ITransactionResponse
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://merchantwarehouse.com/MerchantWARE/Client3_1/TransactionRetail")>  _
    Public Class RetailTransactionStatusInfo2
        Inherits ITransactionResponse
        
        ''' <summary>
        ''' Gateway reference for this transaction, kept exactly as received. It is a string, so no
        ''' numeric parsing or checking is applied.
        ''' </summary>
        Private referenceIDField As String
        
        ''' <summary>
        ''' Echo of the order number the response carried.
        ''' </summary>
        Private orderNumberField As String
        
        ''' <summary>
        ''' Transaction date, kept as raw text. Callers must parse it themselves, in whatever format
        ''' the gateway sends.
        ''' </summary>
        Private tXDateField As String
        
        ''' <summary>
        ''' Approval outcome as text. No enumeration constrains its values, so callers compare
        ''' against the strings the gateway returns.
        ''' </summary>
        Private approvalStatusField As String
        
        ''' <summary>
        ''' Authorisation code, as text.
        ''' </summary>
        Private authCodeField As String
        
        ''' <summary>
        ''' Card holder name from the response.
        ''' </summary>
        Private cardHolderField As String
        
        ''' <summary>
        ''' Amount, kept as a string. It is not converted to Decimal, so its formatting is whatever
        ''' the gateway sends.
        ''' </summary>
        Private amountField As String
        
        ''' <summary>
        ''' Integer code for the transaction kind. If the response omits this element, the value
        ''' stays at 0.
        ''' </summary>
        Private typeField As Integer
        
        ''' <summary>
        ''' Card number text exactly as returned in the response.
        ''' </summary>
        Private cardNumberField As String
        
        ''' <summary>
        ''' Integer card-type code. It defaults to 0 when the element is absent, so 0 cannot be told
        ''' apart from a missing value.
        ''' </summary>
        Private cardTypeField As Integer
        
        ''' <summary>
        ''' Address-verification response text, a field that the EBT status type lacks.
        ''' </summary>
        Private aVSResponseField As String
        
        ''' <summary>
        ''' Card-verification response text, likewise absent from the EBT status type.
        ''' </summary>
        Private cVResponseField As String
        
        ''' <summary>
        ''' Integer entry-mode code. It defaults to 0 when the response does not include it.
        ''' </summary>
        Private pOSEntryTypeField As Integer
        
        ''' <summary>
        ''' Extra data kept as one opaque string. No parsing of it is done here.
        ''' </summary>
        Private extDataField As String
        
        '''<remarks/>
        Public Property ReferenceID() As String
            Get
                ' Plain backing-field accessors: the properties do no validation or conversion,
                ' and the XML serializer fills them through their setters.
                Return Me.referenceIDField
            End Get
            Set
                Me.referenceIDField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property OrderNumber() As String
            Get
                Return Me.orderNumberField
            End Get
            Set
                Me.orderNumberField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property TXDate() As String
            Get
                Return Me.tXDateField
            End Get
            Set
                Me.tXDateField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property ApprovalStatus() As String
            Get
                Return Me.approvalStatusField
            End Get
            Set
                Me.approvalStatusField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property AuthCode() As String
            Get
                Return Me.authCodeField
            End Get
            Set
                Me.authCodeField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property CardHolder() As String
            Get
                Return Me.cardHolderField
            End Get
            Set
                Me.cardHolderField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Amount() As String
            Get
                Return Me.amountField
            End Get
            Set
                Me.amountField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Type() As Integer
            Get
                ' Returns the stored code, which is 0 when the element was missing from the
                ' response.
                Return Me.typeField
            End Get
            Set
                Me.typeField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property CardNumber() As String
            Get
                Return Me.cardNumberField
            End Get
            Set
                Me.cardNumberField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property CardType() As Integer
            Get
                ' Returns the stored card-type code, with 0 meaning either that code or an absent
                ' element.
                Return Me.cardTypeField
            End Get
            Set
                Me.cardTypeField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property AVSResponse() As String
            Get
                Return Me.aVSResponseField
            End Get
            Set
                Me.aVSResponseField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property CVResponse() As String
            Get
                Return Me.cVResponseField
            End Get
            Set
                Me.cVResponseField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property POSEntryType() As Integer
            Get
                Return Me.pOSEntryTypeField
            End Get
            Set
                Me.pOSEntryTypeField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property ExtData() As String
            Get
                ' Returns the extra data string, which is Nothing when the response did not
                ' include it.
                Return Me.extDataField
            End Get
            Set
                Me.extDataField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://merchantwarehouse.com/MerchantWARE/Client3_1/TransactionRetail")>  _
    Public Class RetailEBTStatusInfo1
        
        ''' <summary>
        ''' Unlike RetailTransactionStatusInfo2, this type has no base class and no AVS, CV or
        ''' extra-data fields. Instead it adds the EBT basis and balance, so code that handles both
        ''' kinds of result must treat the two types separately.
        ''' </summary>
        Private referenceIDField As String
        
        Private orderNumberField As String
        
        ''' <summary>
        ''' EBT transaction date, kept as unparsed text.
        ''' </summary>
        Private tXDateField As String
        
        Private approvalStatusField As String
        
        Private authCodeField As String
        
        Private cardHolderField As String
        
        ''' <summary>
        ''' EBT amount, kept as text, with no numeric conversion applied.
        ''' </summary>
        Private amountField As String
        
        ''' <summary>
        ''' Integer transaction kind. It is 0 when the element is absent.
        ''' </summary>
        Private typeField As Integer
        
        Private cardNumberField As String
        
        Private cardTypeField As Integer
        
        ''' <summary>
        ''' Integer entry-mode code, 0 when it is not returned.
        ''' </summary>
        Private pOSEntryTypeField As Integer
        
        ''' <summary>
        ''' Integer EBT basis code. As with the other Integer fields, a missing element leaves it at
        ''' 0.
        ''' </summary>
        Private eBTBasisTypeField As Integer
        
        ''' <summary>
        ''' Remaining EBT balance as text. The response may omit it, in which case it stays Nothing,
        ''' so check it before parsing.
        ''' </summary>
        Private eBTBalanceField As String
        
        '''<remarks/>
        Public Property ReferenceID() As String
            Get
                Return Me.referenceIDField
            End Get
            Set
                Me.referenceIDField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property OrderNumber() As String
            Get
                Return Me.orderNumberField
            End Get
            Set
                Me.orderNumberField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property TXDate() As String
            Get
                Return Me.tXDateField
            End Get
            Set
                Me.tXDateField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property ApprovalStatus() As String
            Get
                Return Me.approvalStatusField
            End Get
            Set
                Me.approvalStatusField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property AuthCode() As String
            Get
                Return Me.authCodeField
            End Get
            Set
                Me.authCodeField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property CardHolder() As String
            Get
                Return Me.cardHolderField
            End Get
            Set
                Me.cardHolderField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Amount() As String
            Get
                Return Me.amountField
            End Get
            Set
                Me.amountField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Type() As Integer
            Get
                Return Me.typeField
            End Get
            Set
                Me.typeField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property CardNumber() As String
            Get
                Return Me.cardNumberField
            End Get
            Set
                Me.cardNumberField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property CardType() As Integer
            Get
                Return Me.cardTypeField
            End Get
            Set
                Me.cardTypeField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property POSEntryType() As Integer
            Get
                ' Returns the stored entry-mode code.
                Return Me.pOSEntryTypeField
            End Get
            Set
                Me.pOSEntryTypeField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property EBTBasisType() As Integer
            Get
                ' Returns the basis code, which is 0 when the response did not include one.
                Return Me.eBTBasisTypeField
            End Get
            Set
                Me.eBTBasisTypeField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property EBTBalance() As String
            Get
                ' Returns the balance string unchanged. Converting it to a number, and handling
                ' Nothing, is left to the caller.
                Return Me.eBTBalanceField
            End Get
            Set
                Me.eBTBalanceField = value
            End Set
        End Property
    End Class
    
End Namespace
