Imports System
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace net.merchantware.ps1
    
    Partial Public Class TXRetail31
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        '''<remarks/>
        Public Overloads Sub IssueEncryptedSaleMagTek10Async(ByVal strName As String, ByVal strSiteId As String, ByVal strKey As String, ByVal strOrderNumber As String, ByVal strAmount As String, ByVal strEncTrack1 As String, ByVal strEncTrack2 As String, ByVal strEncTrack3 As String, ByVal strKSN As String, ByVal strMPData As String, ByVal strMPStatus As String, ByVal strCardHolder As String, ByVal strAllowDuplicates As String, ByVal strRegisterNum As String, ByVal strTransactionId As String, ByVal strEntryMode As String)
            ' This overload supplies Nothing as userState, so every call made through it carries
            ' the same empty token. Overlapping calls made this way cannot be told apart by
            ' UserState in the completed event.
            Me.IssueEncryptedSaleMagTek10Async(strName, strSiteId, strKey, strOrderNumber, strAmount, strEncTrack1, strEncTrack2, strEncTrack3, strKSN, strMPData, strMPStatus, strCardHolder, strAllowDuplicates, strRegisterNum, strTransactionId, strEntryMode, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub IssueEncryptedSaleMagTek10Async(ByVal strName As String, ByVal strSiteId As String, ByVal strKey As String, ByVal strOrderNumber As String, ByVal strAmount As String, ByVal strEncTrack1 As String, ByVal strEncTrack2 As String, ByVal strEncTrack3 As String, ByVal strKSN As String, ByVal strMPData As String, ByVal strMPStatus As String, ByVal strCardHolder As String, ByVal strAllowDuplicates As String, ByVal strRegisterNum As String, ByVal strTransactionId As String, ByVal strEntryMode As String, ByVal userState As Object)
            ' On the first asynchronous call the field is Nothing, so the delegate is built and
            ' stored. On the second and later calls the test is false and the stored delegate is
            ' passed again, so no new delegate is allocated per request.
            If (Me.IssueEncryptedSaleMagTek10OperationCompleted Is Nothing) Then
                Me.IssueEncryptedSaleMagTek10OperationCompleted = AddressOf Me.OnIssueEncryptedSaleMagTek10OperationCompleted
            End If
            ' InvokeAsync returns at once and sends the sixteen strings in array order. That order
            ' must match the parameter order of the attributed method with this name, because the
            ' protocol serializes by that method's layout. A transport failure or SOAP fault is
            ' not thrown here; it arrives later in the Error property of the callback argument. A
            ' non-null userState keys the pending call on this client, so reusing one that belongs
            ' to a call still in flight raises an exception.
            Me.InvokeAsync("IssueEncryptedSaleMagTek10", New Object() {strName, strSiteId, strKey, strOrderNumber, strAmount, strEncTrack1, strEncTrack2, strEncTrack3, strKSN, strMPData, strMPStatus, strCardHolder, strAllowDuplicates, strRegisterNum, strTransactionId, strEntryMode}, Me.IssueEncryptedSaleMagTek10OperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' The protocol runs this callback through the synchronization context captured when
        ''' InvokeAsync started. Under Windows Forms, a call started on the UI thread is therefore
        ''' handled on the UI thread. The method turns the generic completion arguments into the
        ''' operation-specific event.
        ''' </summary>
        Private Sub OnIssueEncryptedSaleMagTek10OperationCompleted(ByVal arg As Object)
            ' VB creates a hidden field named after the event with an Event suffix to hold its
            ' handlers. Not binds more loosely than Is, so this test means "at least one handler
            ' is attached". With no subscriber, the result is dropped silently, and so is any
            ' error.
            If (Not (Me.IssueEncryptedSaleMagTek10CompletedEvent) Is Nothing) Then
                ' For callbacks registered through InvokeAsync above, the state object handed back
                ' by the protocol is an InvokeCompletedEventArgs, so the cast matches.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are forwarded unchanged. When Error is
                ' set or the call was cancelled, Results carries no usable reply.
                RaiseEvent IssueEncryptedSaleMagTek10Completed(Me, New IssueEncryptedSaleMagTek10CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://merchantwarehouse.com/MerchantWARE/Client3_1/TransactionRetail/IssueEncryptedSaleMagTek20", RequestNamespace:="http://merchantwarehouse.com/MerchantWARE/Client3_1/TransactionRetail", ResponseNamespace:="http://merchantwarehouse.com/MerchantWARE/Client3_1/TransactionRetail", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Overloads Function IssueEncryptedSaleMagTek20(ByVal strName As String, ByVal strSiteId As String, ByVal strKey As String, ByVal strOrderNumber As String, ByVal strAmount As String, ByVal strMaskTrack1 As String, ByVal strMaskTrack2 As String, ByVal strMaskTrack3 As String, ByVal strDeviceSN As String, ByVal strAllowDuplicates As String, ByVal strRegisterNum As String, ByVal strTransactionId As String, ByVal strEntryMode As String) As RetailTransactionStatusInfo2
            ' This call blocks the caller until the reply arrives or the request fails. The string
            ' must equal this method's name, because Invoke uses it to find the SOAP action and
            ' parameter layout in the attribute above. A fault from the service or a transport
            ' error is raised as an exception from this line.
            Dim results() As Object = Me.Invoke("IssueEncryptedSaleMagTek20", New Object() {strName, strSiteId, strKey, strOrderNumber, strAmount, strMaskTrack1, strMaskTrack2, strMaskTrack3, strDeviceSN, strAllowDuplicates, strRegisterNum, strTransactionId, strEntryMode})
            ' With the wrapped literal style, the return value comes back as element 0 of results,
            ' and any out parameters would follow it. For example, a reply carrying one status
            ' object gives a one-element array whose index 0 is that object. An absent result
            ' element casts to Nothing rather than failing.
            Return CType(results(0),RetailTransactionStatusInfo2)
        End Function
        
        '''<remarks/>
        Public Overloads Sub IssueEncryptedSaleMagTek20Async(ByVal strName As String, ByVal strSiteId As String, ByVal strKey As String, ByVal strOrderNumber As String, ByVal strAmount As String, ByVal strMaskTrack1 As String, ByVal strMaskTrack2 As String, ByVal strMaskTrack3 As String, ByVal strDeviceSN As String, ByVal strAllowDuplicates As String, ByVal strRegisterNum As String, ByVal strTransactionId As String, ByVal strEntryMode As String)
            ' Delegates with a Nothing token. Callers that run several MagTek20 sales at once
            ' should use the overload below and pass a distinct userState per sale.
            Me.IssueEncryptedSaleMagTek20Async(strName, strSiteId, strKey, strOrderNumber, strAmount, strMaskTrack1, strMaskTrack2, strMaskTrack3, strDeviceSN, strAllowDuplicates, strRegisterNum, strTransactionId, strEntryMode, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub IssueEncryptedSaleMagTek20Async(ByVal strName As String, ByVal strSiteId As String, ByVal strKey As String, ByVal strOrderNumber As String, ByVal strAmount As String, ByVal strMaskTrack1 As String, ByVal strMaskTrack2 As String, ByVal strMaskTrack3 As String, ByVal strDeviceSN As String, ByVal strAllowDuplicates As String, ByVal strRegisterNum As String, ByVal strTransactionId As String, ByVal strEntryMode As String, ByVal userState As Object)
            ' Same lazy setup as the MagTek10 path: the delegate is created only on the first
            ' asynchronous MagTek20 call made on this instance.
            If (Me.IssueEncryptedSaleMagTek20OperationCompleted Is Nothing) Then
                Me.IssueEncryptedSaleMagTek20OperationCompleted = AddressOf Me.OnIssueEncryptedSaleMagTek20OperationCompleted
            End If
            ' The thirteen strings are listed in the same order as the synchronous
            ' IssueEncryptedSaleMagTek20 signature. Reordering either the array or that signature
            ' would send values under the wrong element names.
            Me.InvokeAsync("IssueEncryptedSaleMagTek20", New Object() {strName, strSiteId, strKey, strOrderNumber, strAmount, strMaskTrack1, strMaskTrack2, strMaskTrack3, strDeviceSN, strAllowDuplicates, strRegisterNum, strTransactionId, strEntryMode}, Me.IssueEncryptedSaleMagTek20OperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raised through the captured synchronization context. A handler that reads the reply
        ''' should check Error and Cancelled first.
        ''' </summary>
        Private Sub OnIssueEncryptedSaleMagTek20OperationCompleted(ByVal arg As Object)
            ' The hidden event field is Nothing until a handler is added with AddHandler or
            ' Handles, so a completion with no listener does nothing.
            If (Not (Me.IssueEncryptedSaleMagTek20CompletedEvent) Is Nothing) Then
                ' Cast back from the state object that the protocol passes to every InvokeAsync
                ' callback.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The argument class receives the raw Results array and picks the status object
                ' out of it.
                RaiseEvent IssueEncryptedSaleMagTek20Completed(Me, New IssueEncryptedSaleMagTek20CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://merchantwarehouse.com/MerchantWARE/Client3_1/TransactionRetail/IssueKeyedEBTBala"& _ 
            "nceCheck", RequestNamespace:="http://merchantwarehouse.com/MerchantWARE/Client3_1/TransactionRetail", ResponseNamespace:="http://merchantwarehouse.com/MerchantWARE/Client3_1/TransactionRetail", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Overloads Function IssueKeyedEBTBalanceCheck(ByVal strName As String, ByVal strSiteId As String, ByVal strKey As String, ByVal strOrderNumber As String, ByVal strPAN As String, ByVal strExpDate As String, ByVal strPINBlock As String, ByVal strKeySerialNumber As String, ByVal strBasisType As String) As RetailEBTStatusInfo1
            ' Nine strings are sent and there is no amount argument, unlike the sales. Every
            ' value, including strPINBlock and strKeySerialNumber, is passed through as given,
            ' with no checking or formatting here.
            Dim results() As Object = Me.Invoke("IssueKeyedEBTBalanceCheck", New Object() {strName, strSiteId, strKey, strOrderNumber, strPAN, strExpDate, strPINBlock, strKeySerialNumber, strBasisType})
            ' Element 0 holds the RetailEBTStatusInfo1 reply, which is the same result type the
            ' other keyed EBT calls in this class use.
            Return CType(results(0),RetailEBTStatusInfo1)
        End Function
        
        '''<remarks/>
        Public Overloads Sub IssueKeyedEBTBalanceCheckAsync(ByVal strName As String, ByVal strSiteId As String, ByVal strKey As String, ByVal strOrderNumber As String, ByVal strPAN As String, ByVal strExpDate As String, ByVal strPINBlock As String, ByVal strKeySerialNumber As String, ByVal strBasisType As String)
            ' Passes Nothing as the token; the completed event's UserState will then be Nothing.
            Me.IssueKeyedEBTBalanceCheckAsync(strName, strSiteId, strKey, strOrderNumber, strPAN, strExpDate, strPINBlock, strKeySerialNumber, strBasisType, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub IssueKeyedEBTBalanceCheckAsync(ByVal strName As String, ByVal strSiteId As String, ByVal strKey As String, ByVal strOrderNumber As String, ByVal strPAN As String, ByVal strExpDate As String, ByVal strPINBlock As String, ByVal strKeySerialNumber As String, ByVal strBasisType As String, ByVal userState As Object)
            ' The callback delegate is built once per client, on the first asynchronous balance
            ' check.
            If (Me.IssueKeyedEBTBalanceCheckOperationCompleted Is Nothing) Then
                Me.IssueKeyedEBTBalanceCheckOperationCompleted = AddressOf Me.OnIssueKeyedEBTBalanceCheckOperationCompleted
            End If
            ' The array order mirrors the synchronous IssueKeyedEBTBalanceCheck parameters one for
            ' one, so a change to one needs the same change in the other.
            Me.InvokeAsync("IssueKeyedEBTBalanceCheck", New Object() {strName, strSiteId, strKey, strOrderNumber, strPAN, strExpDate, strPINBlock, strKeySerialNumber, strBasisType}, Me.IssueKeyedEBTBalanceCheckOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Called when the asynchronous balance check finishes, whether it succeeded, failed or was
        ''' cancelled.
        ''' </summary>
        Private Sub OnIssueKeyedEBTBalanceCheckOperationCompleted(ByVal arg As Object)
            ' Skips all work when no handler is attached to IssueKeyedEBTBalanceCheckCompleted.
            If (Not (Me.IssueKeyedEBTBalanceCheckCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' UserState is the object given to the Async overload, so a caller can match this
                ' completion to the request that started it.
                RaiseEvent IssueKeyedEBTBalanceCheckCompleted(Me, New IssueKeyedEBTBalanceCheckCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://merchantwarehouse.com/MerchantWARE/Client3_1/TransactionRetail/IssueKeyedEBTCash"& _ 
            "BenefitSale", RequestNamespace:="http://merchantwarehouse.com/MerchantWARE/Client3_1/TransactionRetail", ResponseNamespace:="http://merchantwarehouse.com/MerchantWARE/Client3_1/TransactionRetail", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Overloads Function IssueKeyedEBTCashBenefitSale(ByVal strName As String, ByVal strSiteId As String, ByVal strKey As String, ByVal strOrderNumber As String, ByVal strAmount As String, ByVal strPAN As String, ByVal strExpDate As String, ByVal strPINBlock As String, ByVal strKeySerialNumber As String, ByVal strCardHolder As String, ByVal strSurchargeDetail As String, ByVal strCashbackInfo As String, ByVal strAllowDuplicates As String) As RetailEBTStatusInfo1
            ' Thirteen strings are sent. strSurchargeDetail, strCashbackInfo and
            ' strAllowDuplicates are opaque text here, and any required format is enforced only by
            ' the service.
            Dim results() As Object = Me.Invoke("IssueKeyedEBTCashBenefitSale", New Object() {strName, strSiteId, strKey, strOrderNumber, strAmount, strPAN, strExpDate, strPINBlock, strKeySerialNumber, strCardHolder, strSurchargeDetail, strCashbackInfo, strAllowDuplicates})
            ' Returns element 0 cast to RetailEBTStatusInfo1. An empty result element yields
            ' Nothing, so callers should test for it before reading fields.
            Return CType(results(0),RetailEBTStatusInfo1)
        End Function
        
        '''<remarks/>
        Public Overloads Sub IssueKeyedEBTCashBenefitSaleAsync(ByVal strName As String, ByVal strSiteId As String, ByVal strKey As String, ByVal strOrderNumber As String, ByVal strAmount As String, ByVal strPAN As String, ByVal strExpDate As String, ByVal strPINBlock As String, ByVal strKeySerialNumber As String, ByVal strCardHolder As String, ByVal strSurchargeDetail As String, ByVal strCashbackInfo As String, ByVal strAllowDuplicates As String)
            ' Forwards all thirteen values, plus a Nothing token, to the overload below.
            Me.IssueKeyedEBTCashBenefitSaleAsync(strName, strSiteId, strKey, strOrderNumber, strAmount, strPAN, strExpDate, strPINBlock, strKeySerialNumber, strCardHolder, strSurchargeDetail, strCashbackInfo, strAllowDuplicates, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub IssueKeyedEBTCashBenefitSaleAsync(ByVal strName As String, ByVal strSiteId As String, ByVal strKey As String, ByVal strOrderNumber As String, ByVal strAmount As String, ByVal strPAN As String, ByVal strExpDate As String, ByVal strPINBlock As String, ByVal strKeySerialNumber As String, ByVal strCardHolder As String, ByVal strSurchargeDetail As String, ByVal strCashbackInfo As String, ByVal strAllowDuplicates As String, ByVal userState As Object)
            ' Delegate creation happens once; on later calls the existing callback is reused.
            If (Me.IssueKeyedEBTCashBenefitSaleOperationCompleted Is Nothing) Then
                Me.IssueKeyedEBTCashBenefitSaleOperationCompleted = AddressOf Me.OnIssueKeyedEBTCashBenefitSaleOperationCompleted
            End If
            ' The order must track the synchronous IssueKeyedEBTCashBenefitSale signature, because
            ' serialization follows that method's parameters.
            Me.InvokeAsync("IssueKeyedEBTCashBenefitSale", New Object() {strName, strSiteId, strKey, strOrderNumber, strAmount, strPAN, strExpDate, strPINBlock, strKeySerialNumber, strCardHolder, strSurchargeDetail, strCashbackInfo, strAllowDuplicates}, Me.IssueKeyedEBTCashBenefitSaleOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Converts the protocol's completion data into the cash benefit sale event.
        ''' </summary>
        Private Sub OnIssueKeyedEBTCashBenefitSaleOperationCompleted(ByVal arg As Object)
            ' With no subscriber, a completed or failed sale leaves no trace in this class.
            If (Not (Me.IssueKeyedEBTCashBenefitSaleCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Error and Cancelled are carried through, so handlers must inspect them before
                ' using the result.
                RaiseEvent IssueKeyedEBTCashBenefitSaleCompleted(Me, New IssueKeyedEBTCashBenefitSaleCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://merchantwarehouse.com/MerchantWARE/Client3_1/TransactionRetail/IssueKeyedEBTFoodS"& _ 
            "tampRefund", RequestNamespace:="http://merchantwarehouse.com/MerchantWARE/Client3_1/TransactionRetail", ResponseNamespace:="http://merchantwarehouse.com/MerchantWARE/Client3_1/TransactionRetail", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Overloads Function IssueKeyedEBTFoodStampRefund(ByVal strName As String, ByVal strSiteId As String, ByVal strKey As String, ByVal strOrderNumber As String, ByVal strAmount As String, ByVal strPAN As String, ByVal strExpDate As String, ByVal strPINBlock As String, ByVal strKeySerialNumber As String, ByVal strCardHolder As String, ByVal strSurchargeDetail As String) As RetailEBTStatusInfo1
            ' The refund sends eleven strings. Compared with the food stamp sale below, it has no
            ' strAllowDuplicates argument, so duplicate handling is left to the service.
            Dim results() As Object = Me.Invoke("IssueKeyedEBTFoodStampRefund", New Object() {strName, strSiteId, strKey, strOrderNumber, strAmount, strPAN, strExpDate, strPINBlock, strKeySerialNumber, strCardHolder, strSurchargeDetail})
            ' Uses the same result type and index-0 extraction as the other keyed EBT calls.
            Return CType(results(0),RetailEBTStatusInfo1)
        End Function
        
        '''<remarks/>
        Public Overloads Sub IssueKeyedEBTFoodStampRefundAsync(ByVal strName As String, ByVal strSiteId As String, ByVal strKey As String, ByVal strOrderNumber As String, ByVal strAmount As String, ByVal strPAN As String, ByVal strExpDate As String, ByVal strPINBlock As String, ByVal strKeySerialNumber As String, ByVal strCardHolder As String, ByVal strSurchargeDetail As String)
            ' The short overload fixes userState to Nothing.
            Me.IssueKeyedEBTFoodStampRefundAsync(strName, strSiteId, strKey, strOrderNumber, strAmount, strPAN, strExpDate, strPINBlock, strKeySerialNumber, strCardHolder, strSurchargeDetail, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub IssueKeyedEBTFoodStampRefundAsync(ByVal strName As String, ByVal strSiteId As String, ByVal strKey As String, ByVal strOrderNumber As String, ByVal strAmount As String, ByVal strPAN As String, ByVal strExpDate As String, ByVal strPINBlock As String, ByVal strKeySerialNumber As String, ByVal strCardHolder As String, ByVal strSurchargeDetail As String, ByVal userState As Object)
            ' Builds the refund callback on first use only.
            If (Me.IssueKeyedEBTFoodStampRefundOperationCompleted Is Nothing) Then
                Me.IssueKeyedEBTFoodStampRefundOperationCompleted = AddressOf Me.OnIssueKeyedEBTFoodStampRefundOperationCompleted
            End If
            ' The eleven strings follow the synchronous refund signature order exactly.
            Me.InvokeAsync("IssueKeyedEBTFoodStampRefund", New Object() {strName, strSiteId, strKey, strOrderNumber, strAmount, strPAN, strExpDate, strPINBlock, strKeySerialNumber, strCardHolder, strSurchargeDetail}, Me.IssueKeyedEBTFoodStampRefundOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion path for asynchronous refunds; it runs once per finished request.
        ''' </summary>
        Private Sub OnIssueKeyedEBTFoodStampRefundOperationCompleted(ByVal arg As Object)
            ' Nothing is raised when no handler is attached.
            If (Not (Me.IssueKeyedEBTFoodStampRefundCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' All four completion values pass into the refund-specific argument object
                ' unchanged.
                RaiseEvent IssueKeyedEBTFoodStampRefundCompleted(Me, New IssueKeyedEBTFoodStampRefundCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://merchantwarehouse.com/MerchantWARE/Client3_1/TransactionRetail/IssueKeyedEBTFoodS"& _ 
            "tampSale", RequestNamespace:="http://merchantwarehouse.com/MerchantWARE/Client3_1/TransactionRetail", ResponseNamespace:="http://merchantwarehouse.com/MerchantWARE/Client3_1/TransactionRetail", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Overloads Function IssueKeyedEBTFoodStampSale(ByVal strName As String, ByVal strSiteId As String, ByVal strKey As String, ByVal strOrderNumber As String, ByVal strAmount As String, ByVal strPAN As String, ByVal strExpDate As String, ByVal strPINBlock As String, ByVal strKeySerialNumber As String, ByVal strCardHolder As String, ByVal strSurchargeDetail As String, ByVal strAllowDuplicates As String) As RetailEBTStatusInfo1
            ' Twelve strings are sent: the refund's eleven plus strAllowDuplicates, appended last.
            ' Invoke throws on a fault, so the return statement runs only after a reply arrives.
            Dim results() As Object = Me.Invoke("IssueKeyedEBTFoodStampSale", New Object() {strName, strSiteId, strKey, strOrderNumber, strAmount, strPAN, strExpDate, strPINBlock, strKeySerialNumber, strCardHolder, strSurchargeDetail, strAllowDuplicates})
            ' Element 0 is the sale status; it casts to Nothing if the reply omitted it.
            Return CType(results(0),RetailEBTStatusInfo1)
        End Function
        
        '''<remarks/>
        Public Overloads Sub IssueKeyedEBTFoodStampSaleAsync(ByVal strName As String, ByVal strSiteId As String, ByVal strKey As String, ByVal strOrderNumber As String, ByVal strAmount As String, ByVal strPAN As String, ByVal strExpDate As String, ByVal strPINBlock As String, ByVal strKeySerialNumber As String, ByVal strCardHolder As String, ByVal strSurchargeDetail As String, ByVal strAllowDuplicates As String)
            ' Adds a Nothing token and forwards to the full overload.
            Me.IssueKeyedEBTFoodStampSaleAsync(strName, strSiteId, strKey, strOrderNumber, strAmount, strPAN, strExpDate, strPINBlock, strKeySerialNumber, strCardHolder, strSurchargeDetail, strAllowDuplicates, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub IssueKeyedEBTFoodStampSaleAsync(ByVal strName As String, ByVal strSiteId As String, ByVal strKey As String, ByVal strOrderNumber As String, ByVal strAmount As String, ByVal strPAN As String, ByVal strExpDate As String, ByVal strPINBlock As String, ByVal strKeySerialNumber As String, ByVal strCardHolder As String, ByVal strSurchargeDetail As String, ByVal strAllowDuplicates As String, ByVal userState As Object)
            ' The food stamp sale callback is allocated once per client instance.
            If (Me.IssueKeyedEBTFoodStampSaleOperationCompleted Is Nothing) Then
                Me.IssueKeyedEBTFoodStampSaleOperationCompleted = AddressOf Me.OnIssueKeyedEBTFoodStampSaleOperationCompleted
            End If
            ' The array order, with strAllowDuplicates last, must match the synchronous food stamp
            ' sale signature.
            Me.InvokeAsync("IssueKeyedEBTFoodStampSale", New Object() {strName, strSiteId, strKey, strOrderNumber, strAmount, strPAN, strExpDate, strPINBlock, strKeySerialNumber, strCardHolder, strSurchargeDetail, strAllowDuplicates}, Me.IssueKeyedEBTFoodStampSaleOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Fires the food stamp sale event with the finished request's data.
        ''' </summary>
        Private Sub OnIssueKeyedEBTFoodStampSaleOperationCompleted(ByVal arg As Object)
            ' The hidden handler field decides whether any event is raised.
            If (Not (Me.IssueKeyedEBTFoodStampSaleCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Handlers receive the reply, the error, the cancel flag and the caller's token
                ' together.
                RaiseEvent IssueKeyedEBTFoodStampSaleCompleted(Me, New IssueKeyedEBTFoodStampSaleCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://merchantwarehouse.com/MerchantWARE/Client3_1/TransactionRetail/IssueKeyedForce", RequestNamespace:="http://merchantwarehouse.com/MerchantWARE/Client3_1/TransactionRetail", ResponseNamespace:="http://merchantwarehouse.com/MerchantWARE/Client3_1/TransactionRetail", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Overloads Function IssueKeyedForce(ByVal strName As String, ByVal strSiteId As String, ByVal strKey As String, ByVal strOrderNumber As String, ByVal strAuthCode As String, ByVal strAmount As String, ByVal strPAN As String, ByVal strExpDate As String, ByVal strCardHolder As String, ByVal strRegisterNum As String, ByVal strTransactionId As String) As RetailTransactionStatusInfo2
            ' The forced sale takes strAuthCode ahead of strAmount, and it sends no PIN fields and
            ' no duplicate flag. Because values bind by position, swapping the two string
            ' arguments at a call site compiles without error but sends each value under the other
            ' name.
            Dim results() As Object = Me.Invoke("IssueKeyedForce", New Object() {strName, strSiteId, strKey, strOrderNumber, strAuthCode, strAmount, strPAN, strExpDate, strCardHolder, strRegisterNum, strTransactionId})
            ' Returns element 0 as RetailTransactionStatusInfo2, which is the same type the
            ' MagTek20 sale uses.
            Return CType(results(0),RetailTransactionStatusInfo2)
        End Function
        
        '''<remarks/>
        Public Overloads Sub IssueKeyedForceAsync(ByVal strName As String, ByVal strSiteId As String, ByVal strKey As String, ByVal strOrderNumber As String, ByVal strAuthCode As String, ByVal strAmount As String, ByVal strPAN As String, ByVal strExpDate As String, ByVal strCardHolder As String, ByVal strRegisterNum As String, ByVal strTransactionId As String)
            ' Forwards with a Nothing token.
            Me.IssueKeyedForceAsync(strName, strSiteId, strKey, strOrderNumber, strAuthCode, strAmount, strPAN, strExpDate, strCardHolder, strRegisterNum, strTransactionId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub IssueKeyedForceAsync(ByVal strName As String, ByVal strSiteId As String, ByVal strKey As String, ByVal strOrderNumber As String, ByVal strAuthCode As String, ByVal strAmount As String, ByVal strPAN As String, ByVal strExpDate As String, ByVal strCardHolder As String, ByVal strRegisterNum As String, ByVal strTransactionId As String, ByVal userState As Object)
            ' The forced sale callback is created lazily, once per client.
            If (Me.IssueKeyedForceOperationCompleted Is Nothing) Then
                Me.IssueKeyedForceOperationCompleted = AddressOf Me.OnIssueKeyedForceOperationCompleted
            End If
            ' The eleven values keep the synchronous IssueKeyedForce order, with the auth code
            ' before the amount.
            Me.InvokeAsync("IssueKeyedForce", New Object() {strName, strSiteId, strKey, strOrderNumber, strAuthCode, strAmount, strPAN, strExpDate, strCardHolder, strRegisterNum, strTransactionId}, Me.IssueKeyedForceOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for asynchronous forced sales.
        ''' </summary>
        Private Sub OnIssueKeyedForceOperationCompleted(ByVal arg As Object)
            ' Does nothing when IssueKeyedForceCompleted has no handlers.
            If (Not (Me.IssueKeyedForceCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Passes the completion data unchanged to subscribers of the forced sale event.
                RaiseEvent IssueKeyedForceCompleted(Me, New IssueKeyedForceCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://merchantwarehouse.com/MerchantWARE/Client3_1/TransactionRetail/IssueKeyedLevel2S"& _ 
            "ale", RequestNamespace:="http://merchantwarehouse.com/MerchantWARE/Client3_1/TransactionRetail", ResponseNamespace:="http://merchantwarehouse.com/MerchantWARE/Client3_1/TransactionRetail", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Overloads Function IssueKeyedLevel2Sale(ByVal strName As String, ByVal strSiteId As String, ByVal strKey As String, ByVal strOrderNumber As String, ByVal strAmount As String, ByVal strPAN As String, ByVal strExpDate As String, ByVal strCardHolder As String, ByVal strAVSStreetAddress As String, ByVal strAVSZipCode As String, ByVal strCVCode As String, ByVal strCustomerCode As String, ByVal strPurchaseOrderNumber As String, ByVal strTaxAmount As String, ByVal strAllowDuplicates As String, ByVal strRegisterNum As String, ByVal strTransactionId As String) As RetailLevel2TransactionStatusInfo2
            ' Seventeen strings are sent, the most of any call here. The street address, ZIP, card
            ' code, customer code, purchase order number and tax amount pass through unformatted,
            ' so the caller must supply them in whatever form the service expects.
            Dim results() As Object = Me.Invoke("IssueKeyedLevel2Sale", New Object() {strName, strSiteId, strKey, strOrderNumber, strAmount, strPAN, strExpDate, strCardHolder, strAVSStreetAddress, strAVSZipCode, strCVCode, strCustomerCode, strPurchaseOrderNumber, strTaxAmount, strAllowDuplicates, strRegisterNum, strTransactionId})
            ' Index 0 holds the reply as RetailLevel2TransactionStatusInfo2, a different result
            ' type from the plain sales.
            Return CType(results(0),RetailLevel2TransactionStatusInfo2)
        End Function
        
        '''<remarks/>
        Public Overloads Sub IssueKeyedLevel2SaleAsync(ByVal strName As String, ByVal strSiteId As String, ByVal strKey As String, ByVal strOrderNumber As String, ByVal strAmount As String, ByVal strPAN As String, ByVal strExpDate As String, ByVal strCardHolder As String, ByVal strAVSStreetAddress As String, ByVal strAVSZipCode As String, ByVal strCVCode As String, ByVal strCustomerCode As String, ByVal strPurchaseOrderNumber As String, ByVal strTaxAmount As String, ByVal strAllowDuplicates As String, ByVal strRegisterNum As String, ByVal strTransactionId As String)
            ' Supplies Nothing as userState for the full overload below.
            Me.IssueKeyedLevel2SaleAsync(strName, strSiteId, strKey, strOrderNumber, strAmount, strPAN, strExpDate, strCardHolder, strAVSStreetAddress, strAVSZipCode, strCVCode, strCustomerCode, strPurchaseOrderNumber, strTaxAmount, strAllowDuplicates, strRegisterNum, strTransactionId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub IssueKeyedLevel2SaleAsync(ByVal strName As String, ByVal strSiteId As String, ByVal strKey As String, ByVal strOrderNumber As String, ByVal strAmount As String, ByVal strPAN As String, ByVal strExpDate As String, ByVal strCardHolder As String, ByVal strAVSStreetAddress As String, ByVal strAVSZipCode As String, ByVal strCVCode As String, ByVal strCustomerCode As String, ByVal strPurchaseOrderNumber As String, ByVal strTaxAmount As String, ByVal strAllowDuplicates As String, ByVal strRegisterNum As String, ByVal strTransactionId As String, ByVal userState As Object)
            ' On the first asynchronous level 2 sale, the field at the top of the class is filled
            ' with the handler's delegate; later calls reuse it.
            If (Me.IssueKeyedLevel2SaleOperationCompleted Is Nothing) Then
                Me.IssueKeyedLevel2SaleOperationCompleted = AddressOf Me.OnIssueKeyedLevel2SaleOperationCompleted
            End If
            ' The seventeen values keep the synchronous IssueKeyedLevel2Sale order. The delegate
            ' passed here is invoked through the captured context when the request ends, with any
            ' error reported in its argument rather than thrown.
            Me.InvokeAsync("IssueKeyedLevel2Sale", New Object() {strName, strSiteId, strKey, strOrderNumber, strAmount, strPAN, strExpDate, strCardHolder, strAVSStreetAddress, strAVSZipCode, strCVCode, strCustomerCode, strPurchaseOrderNumber, strTaxAmount, strAllowDuplicates, strRegisterNum, strTransactionId}, Me.IssueKeyedLevel2SaleOperationCompleted, userState)
        End Sub
        
    End Class
    
End Namespace
