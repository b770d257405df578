Imports System
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace net.merchantware.ps1
    
    Partial Public Class TXRetail31
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        '''<remarks/>
        Private Sub OnIssueKeyedLevel2SaleOperationCompleted(ByVal arg As Object)
            ' Tests the hidden backing field that Visual Basic creates for the event. When no
            ' handler is attached, no event args are built and the finished request is dropped,
            ' including any exception it carried, so async callers must subscribe before starting
            ' a request.
            If (Not (Me.IssueKeyedLevel2SaleCompletedEvent) Is Nothing) Then
                ' InvokeAsync always reports back with an InvokeCompletedEventArgs, so this cast
                ' holds. Results is the response array, Error holds a SOAP fault or transport
                ' exception, and Cancelled is set after CancelAsync.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raised on whatever thread the framework posted the callback to, which is the
                ' synchronization context captured when the request was started.
                RaiseEvent IssueKeyedLevel2SaleCompleted(Me, New IssueKeyedLevel2SaleCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://merchantwarehouse.com/MerchantWARE/Client3_1/TransactionRetail/IssueKeye"& _ 
            "dPreAuth", RequestNamespace:="http://merchantwarehouse.com/MerchantWARE/Client3_1/TransactionRetail", ResponseNamespace:="http://merchantwarehouse.com/MerchantWARE/Client3_1/TransactionRetail", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function IssueKeyedPreAuth(ByVal strName As String, ByVal strSiteId As String, ByVal strKey As String, ByVal strOrderNumber As String, ByVal strAmount As String, ByVal strPAN As String, ByVal strExpDate As String, ByVal strCardHolder As String, ByVal strAVSStreetAddress As String, ByVal strAVSZipCode As String, ByVal strCVCode As String, ByVal strAllowDuplicates As String, ByVal strRegisterNum As String, ByVal strTransactionId As String) As RetailTransactionStatusInfo2
            ' The name string must equal this method's own name, because Invoke uses it to find
            ' the SOAP attribute and parameter metadata on this class. The array order must match
            ' the parameter list. With the wrapped literal style each parameter name becomes an
            ' XML element name, so renaming or reordering a parameter changes the message the
            ' gateway receives.
            Dim results() As Object = Me.Invoke("IssueKeyedPreAuth", New Object() {strName, strSiteId, strKey, strOrderNumber, strAmount, strPAN, strExpDate, strCardHolder, strAVSStreetAddress, strAVSZipCode, strCVCode, strAllowDuplicates, strRegisterNum, strTransactionId})
            ' Element 0 is the deserialized return value. The operation declares no ByRef
            ' parameters, so no other element exists to read. A server fault surfaces as a
            ' SoapException thrown by Invoke before this line, and a network failure as a
            ' WebException.
            Return CType(results(0),RetailTransactionStatusInfo2)
        End Function
        
        '''<remarks/>
        Public Overloads Sub IssueKeyedPreAuthAsync(ByVal strName As String, ByVal strSiteId As String, ByVal strKey As String, ByVal strOrderNumber As String, ByVal strAmount As String, ByVal strPAN As String, ByVal strExpDate As String, ByVal strCardHolder As String, ByVal strAVSStreetAddress As String, ByVal strAVSZipCode As String, ByVal strCVCode As String, ByVal strAllowDuplicates As String, ByVal strRegisterNum As String, ByVal strTransactionId As String)
            ' Passes Nothing as userState, so the completed handler cannot tell this request from
            ' any other one started the same way. Use the userState overload when more than one
            ' may overlap or when CancelAsync is needed.
            Me.IssueKeyedPreAuthAsync(strName, strSiteId, strKey, strOrderNumber, strAmount, strPAN, strExpDate, strCardHolder, strAVSStreetAddress, strAVSZipCode, strCVCode, strAllowDuplicates, strRegisterNum, strTransactionId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub IssueKeyedPreAuthAsync(ByVal strName As String, ByVal strSiteId As String, ByVal strKey As String, ByVal strOrderNumber As String, ByVal strAmount As String, ByVal strPAN As String, ByVal strExpDate As String, ByVal strCardHolder As String, ByVal strAVSStreetAddress As String, ByVal strAVSZipCode As String, ByVal strCVCode As String, ByVal strAllowDuplicates As String, ByVal strRegisterNum As String, ByVal strTransactionId As String, ByVal userState As Object)
            ' The delegate is built only on the first async call and then reused. Every later
            ' pre-auth on this instance therefore reports through the same
            ' OnIssueKeyedPreAuthOperationCompleted path.
            If (Me.IssueKeyedPreAuthOperationCompleted Is Nothing) Then
                Me.IssueKeyedPreAuthOperationCompleted = AddressOf Me.OnIssueKeyedPreAuthOperationCompleted
            End If
            ' Returns at once without waiting for the network. The request runs in the background,
            ' and the callback is posted to the SynchronizationContext current at this moment.
            ' Starting from the Windows Forms UI thread therefore makes IssueKeyedPreAuthCompleted
            ' run on that thread, where controls may be updated directly.
            Me.InvokeAsync("IssueKeyedPreAuth", New Object() {strName, strSiteId, strKey, strOrderNumber, strAmount, strPAN, strExpDate, strCardHolder, strAVSStreetAddress, strAVSZipCode, strCVCode, strAllowDuplicates, strRegisterNum, strTransactionId}, Me.IssueKeyedPreAuthOperationCompleted, userState)
        End Sub
        
        '''<remarks/>
        Private Sub OnIssueKeyedPreAuthOperationCompleted(ByVal arg As Object)
            ' Skips all work when no handler is attached, which also discards any failure the
            ' request produced.
            If (Not (Me.IssueKeyedPreAuthCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The array and error are handed over unchanged. A handler should check Error and
                ' Cancelled before using the result.
                RaiseEvent IssueKeyedPreAuthCompleted(Me, New IssueKeyedPreAuthCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://merchantwarehouse.com/MerchantWARE/Client3_1/TransactionRetail/IssueKeye"& _ 
            "dSale", RequestNamespace:="http://merchantwarehouse.com/MerchantWARE/Client3_1/TransactionRetail", ResponseNamespace:="http://merchantwarehouse.com/MerchantWARE/Client3_1/TransactionRetail", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function IssueKeyedSale(ByVal strName As String, ByVal strSiteId As String, ByVal strKey As String, ByVal strOrderNumber As String, ByVal strAmount As String, ByVal strPAN As String, ByVal strExpDate As String, ByVal strCardHolder As String, ByVal strAVSStreetAddress As String, ByVal strAVSZipCode As String, ByVal strCVCode As String, ByVal strAllowDuplicates As String, ByVal strRegisterNum As String, ByVal strTransactionId As String) As RetailTransactionStatusInfo2
            ' Takes the same fourteen arguments in the same order as IssueKeyedPreAuth, and only
            ' the operation name differs. strAmount travels as text, so "12.5" and "12.50" reach
            ' the gateway as different strings, and any formatting rule is the caller's to apply.
            ' The card number, expiry and CV code are also sent unchanged.
            Dim results() As Object = Me.Invoke("IssueKeyedSale", New Object() {strName, strSiteId, strKey, strOrderNumber, strAmount, strPAN, strExpDate, strCardHolder, strAVSStreetAddress, strAVSZipCode, strCVCode, strAllowDuplicates, strRegisterNum, strTransactionId})
            ' Casts to RetailTransactionStatusInfo2, the result type every card operation here
            ' shares. A response that deserialized to another type would throw
            ' InvalidCastException.
            Return CType(results(0),RetailTransactionStatusInfo2)
        End Function
        
        '''<remarks/>
        Public Overloads Sub IssueKeyedSaleAsync(ByVal strName As String, ByVal strSiteId As String, ByVal strKey As String, ByVal strOrderNumber As String, ByVal strAmount As String, ByVal strPAN As String, ByVal strExpDate As String, ByVal strCardHolder As String, ByVal strAVSStreetAddress As String, ByVal strAVSZipCode As String, ByVal strCVCode As String, ByVal strAllowDuplicates As String, ByVal strRegisterNum As String, ByVal strTransactionId As String)
            ' Forwards with a Nothing userState, so concurrent keyed sales started through this
            ' overload are indistinguishable in the completed event.
            Me.IssueKeyedSaleAsync(strName, strSiteId, strKey, strOrderNumber, strAmount, strPAN, strExpDate, strCardHolder, strAVSStreetAddress, strAVSZipCode, strCVCode, strAllowDuplicates, strRegisterNum, strTransactionId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub IssueKeyedSaleAsync(ByVal strName As String, ByVal strSiteId As String, ByVal strKey As String, ByVal strOrderNumber As String, ByVal strAmount As String, ByVal strPAN As String, ByVal strExpDate As String, ByVal strCardHolder As String, ByVal strAVSStreetAddress As String, ByVal strAVSZipCode As String, ByVal strCVCode As String, ByVal strAllowDuplicates As String, ByVal strRegisterNum As String, ByVal strTransactionId As String, ByVal userState As Object)
            ' Each operation has its own callback field, so a keyed sale never reports through the
            ' pre-auth event even when both run at once on this instance.
            If (Me.IssueKeyedSaleOperationCompleted Is Nothing) Then
                Me.IssueKeyedSaleOperationCompleted = AddressOf Me.OnIssueKeyedSaleOperationCompleted
            End If
            ' The argument array must list the values in the declared parameter order. A swap
            ' between two strings, such as strOrderNumber and strAmount, would compile and send
            ' without any error here.
            Me.InvokeAsync("IssueKeyedSale", New Object() {strName, strSiteId, strKey, strOrderNumber, strAmount, strPAN, strExpDate, strCardHolder, strAVSStreetAddress, strAVSZipCode, strCVCode, strAllowDuplicates, strRegisterNum, strTransactionId}, Me.IssueKeyedSaleOperationCompleted, userState)
        End Sub
        
        '''<remarks/>
        Private Sub OnIssueKeyedSaleOperationCompleted(ByVal arg As Object)
            ' Guards on the backing field of IssueKeyedSaleCompleted. With no subscriber, even a
            ' declined or failed sale goes unreported on the async path.
            If (Not (Me.IssueKeyedSaleCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent IssueKeyedSaleCompleted(Me, New IssueKeyedSaleCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://merchantwarehouse.com/MerchantWARE/Client3_1/TransactionRetail/IssuePost"& _ 
            "Auth", RequestNamespace:="http://merchantwarehouse.com/MerchantWARE/Client3_1/TransactionRetail", ResponseNamespace:="http://merchantwarehouse.com/MerchantWARE/Client3_1/TransactionRetail", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function IssuePostAuth(ByVal strName As String, ByVal strSiteId As String, ByVal strKey As String, ByVal strOrderNumber As String, ByVal strOriginalReferenceID As String, ByVal strAmount As String, ByVal strAllowDuplicates As String, ByVal strRegisterNum As String, ByVal strTransactionId As String) As RetailTransactionStatusInfo2
            ' Completes against an earlier transaction named by strOriginalReferenceID, which the
            ' caller must take from a previous result. This class keeps no record linking the two
            ' calls. Its nine arguments add the reference before strAmount, so the positions
            ' differ from the keyed calls.
            Dim results() As Object = Me.Invoke("IssuePostAuth", New Object() {strName, strSiteId, strKey, strOrderNumber, strOriginalReferenceID, strAmount, strAllowDuplicates, strRegisterNum, strTransactionId})
            ' Returns the same status type as the keyed calls, so one handler shape can serve
            ' sales, pre-auths and post-auths.
            Return CType(results(0),RetailTransactionStatusInfo2)
        End Function
        
        '''<remarks/>
        Public Overloads Sub IssuePostAuthAsync(ByVal strName As String, ByVal strSiteId As String, ByVal strKey As String, ByVal strOrderNumber As String, ByVal strOriginalReferenceID As String, ByVal strAmount As String, ByVal strAllowDuplicates As String, ByVal strRegisterNum As String, ByVal strTransactionId As String)
            ' Nothing becomes the userState, leaving the handler no way to match the event to a
            ' specific post-auth.
            Me.IssuePostAuthAsync(strName, strSiteId, strKey, strOrderNumber, strOriginalReferenceID, strAmount, strAllowDuplicates, strRegisterNum, strTransactionId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub IssuePostAuthAsync(ByVal strName As String, ByVal strSiteId As String, ByVal strKey As String, ByVal strOrderNumber As String, ByVal strOriginalReferenceID As String, ByVal strAmount As String, ByVal strAllowDuplicates As String, ByVal strRegisterNum As String, ByVal strTransactionId As String, ByVal userState As Object)
            If (Me.IssuePostAuthOperationCompleted Is Nothing) Then
                Me.IssuePostAuthOperationCompleted = AddressOf Me.OnIssuePostAuthOperationCompleted
            End If
            ' Only one callback field exists per operation, but each InvokeAsync call carries its
            ' own userState. Several post-auths can therefore be pending on one instance at the
            ' same time.
            Me.InvokeAsync("IssuePostAuth", New Object() {strName, strSiteId, strKey, strOrderNumber, strOriginalReferenceID, strAmount, strAllowDuplicates, strRegisterNum, strTransactionId}, Me.IssuePostAuthOperationCompleted, userState)
        End Sub
        
        '''<remarks/>
        Private Sub OnIssuePostAuthOperationCompleted(ByVal arg As Object)
            ' Results reach the caller only through IssuePostAuthCompleted. With no handler
            ' attached, the outcome is lost.
            If (Not (Me.IssuePostAuthCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent IssuePostAuthCompleted(Me, New IssuePostAuthCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://merchantwarehouse.com/MerchantWARE/Client3_1/TransactionRetail/IssuePreAu"& _ 
            "thVoid", RequestNamespace:="http://merchantwarehouse.com/MerchantWARE/Client3_1/TransactionRetail", ResponseNamespace:="http://merchantwarehouse.com/MerchantWARE/Client3_1/TransactionRetail", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function IssuePreAuthVoid(ByVal strName As String, ByVal strSiteId As String, ByVal strKey As String, ByVal strOriginalReferenceID As String, ByVal strOriginalAmount As String, ByVal strRegisterNum As String, ByVal strTransactionId As String) As RetailTransactionStatusInfo2
            ' Takes seven arguments with no order number and no duplicate flag. The earlier
            ' pre-auth is identified only by strOriginalReferenceID and strOriginalAmount, both
            ' sent as given.
            Dim results() As Object = Me.Invoke("IssuePreAuthVoid", New Object() {strName, strSiteId, strKey, strOriginalReferenceID, strOriginalAmount, strRegisterNum, strTransactionId})
            Return CType(results(0),RetailTransactionStatusInfo2)
        End Function
        
        '''<remarks/>
        Public Overloads Sub IssuePreAuthVoidAsync(ByVal strName As String, ByVal strSiteId As String, ByVal strKey As String, ByVal strOriginalReferenceID As String, ByVal strOriginalAmount As String, ByVal strRegisterNum As String, ByVal strTransactionId As String)
            ' The short overload sends Nothing as userState, which also leaves no key for
            ' CancelAsync to target.
            Me.IssuePreAuthVoidAsync(strName, strSiteId, strKey, strOriginalReferenceID, strOriginalAmount, strRegisterNum, strTransactionId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub IssuePreAuthVoidAsync(ByVal strName As String, ByVal strSiteId As String, ByVal strKey As String, ByVal strOriginalReferenceID As String, ByVal strOriginalAmount As String, ByVal strRegisterNum As String, ByVal strTransactionId As String, ByVal userState As Object)
            If (Me.IssuePreAuthVoidOperationCompleted Is Nothing) Then
                Me.IssuePreAuthVoidOperationCompleted = AddressOf Me.OnIssuePreAuthVoidOperationCompleted
            End If
            ' Order here is name, site, key, reference, amount, register, transaction id. This
            ' differs from the post-auth array, so copying an array from another operation would
            ' misplace values.
            Me.InvokeAsync("IssuePreAuthVoid", New Object() {strName, strSiteId, strKey, strOriginalReferenceID, strOriginalAmount, strRegisterNum, strTransactionId}, Me.IssuePreAuthVoidOperationCompleted, userState)
        End Sub
        
        '''<remarks/>
        Private Sub OnIssuePreAuthVoidOperationCompleted(ByVal arg As Object)
            ' A failed void is reported only through the event's Error. If nobody listens, nothing
            ' signals that the hold was not released.
            If (Not (Me.IssuePreAuthVoidCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent IssuePreAuthVoidCompleted(Me, New IssuePreAuthVoidCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://merchantwarehouse.com/MerchantWARE/Client3_1/TransactionRetail/IssueRefun"& _ 
            "dByReference", RequestNamespace:="http://merchantwarehouse.com/MerchantWARE/Client3_1/TransactionRetail", ResponseNamespace:="http://merchantwarehouse.com/MerchantWARE/Client3_1/TransactionRetail", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function IssueRefundByReference(ByVal strName As String, ByVal strSiteId As String, ByVal strKey As String, ByVal strOrderNumber As String, ByVal strOriginalReferenceID As String, ByVal strOverrideAmount As String, ByVal strCardHolder As String, ByVal strRegisterNum As String, ByVal strTransactionId As String) As RetailTransactionStatusInfo2
            ' The refund is tied to the original transaction through strOriginalReferenceID.
            ' strOverrideAmount is passed as text like every other value, and this class neither
            ' checks nor defaults it.
            Dim results() As Object = Me.Invoke("IssueRefundByReference", New Object() {strName, strSiteId, strKey, strOrderNumber, strOriginalReferenceID, strOverrideAmount, strCardHolder, strRegisterNum, strTransactionId})
            Return CType(results(0),RetailTransactionStatusInfo2)
        End Function
        
        '''<remarks/>
        Public Overloads Sub IssueRefundByReferenceAsync(ByVal strName As String, ByVal strSiteId As String, ByVal strKey As String, ByVal strOrderNumber As String, ByVal strOriginalReferenceID As String, ByVal strOverrideAmount As String, ByVal strCardHolder As String, ByVal strRegisterNum As String, ByVal strTransactionId As String)
            ' Delegates to the userState overload with Nothing.
            Me.IssueRefundByReferenceAsync(strName, strSiteId, strKey, strOrderNumber, strOriginalReferenceID, strOverrideAmount, strCardHolder, strRegisterNum, strTransactionId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub IssueRefundByReferenceAsync(ByVal strName As String, ByVal strSiteId As String, ByVal strKey As String, ByVal strOrderNumber As String, ByVal strOriginalReferenceID As String, ByVal strOverrideAmount As String, ByVal strCardHolder As String, ByVal strRegisterNum As String, ByVal strTransactionId As String, ByVal userState As Object)
            If (Me.IssueRefundByReferenceOperationCompleted Is Nothing) Then
                Me.IssueRefundByReferenceOperationCompleted = AddressOf Me.OnIssueRefundByReferenceOperationCompleted
            End If
            ' The array mirrors IssueRefundByReference's nine parameters in order. strCardHolder
            ' sits between the amount and the register number.
            Me.InvokeAsync("IssueRefundByReference", New Object() {strName, strSiteId, strKey, strOrderNumber, strOriginalReferenceID, strOverrideAmount, strCardHolder, strRegisterNum, strTransactionId}, Me.IssueRefundByReferenceOperationCompleted, userState)
        End Sub
        
        '''<remarks/>
        Private Sub OnIssueRefundByReferenceOperationCompleted(ByVal arg As Object)
            ' Same guard as the other callbacks. The refund result is discarded when
            ' IssueRefundByReferenceCompleted has no handler.
            If (Not (Me.IssueRefundByReferenceCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent IssueRefundByReferenceCompleted(Me, New IssueRefundByReferenceCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://merchantwarehouse.com/MerchantWARE/Client3_1/TransactionRetail/IssueRepea"& _ 
            "tSale", RequestNamespace:="http://merchantwarehouse.com/MerchantWARE/Client3_1/TransactionRetail", ResponseNamespace:="http://merchantwarehouse.com/MerchantWARE/Client3_1/TransactionRetail", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function IssueRepeatSale(ByVal strName As String, ByVal strSiteId As String, ByVal strKey As String, ByVal strOrderNumber As String, ByVal strOriginalReferenceID As String, ByVal strOverrideAmount As String, ByVal strCardHolder As String, ByVal strExpDate As String, ByVal strAVSStreetAddress As String, ByVal strAVSZipCode As String, ByVal strAllowDuplicates As String, ByVal strRegisterNum As String, ByVal strTransactionId As String) As RetailTransactionStatusInfo2
            ' Charges again using the card behind strOriginalReferenceID, so no card number is
            ' sent. An expiry date and AVS fields can still be supplied, and the overriding amount
            ' is passed verbatim.
            Dim results() As Object = Me.Invoke("IssueRepeatSale", New Object() {strName, strSiteId, strKey, strOrderNumber, strOriginalReferenceID, strOverrideAmount, strCardHolder, strExpDate, strAVSStreetAddress, strAVSZipCode, strAllowDuplicates, strRegisterNum, strTransactionId})
            Return CType(results(0),RetailTransactionStatusInfo2)
        End Function
        
        '''<remarks/>
        Public Overloads Sub IssueRepeatSaleAsync(ByVal strName As String, ByVal strSiteId As String, ByVal strKey As String, ByVal strOrderNumber As String, ByVal strOriginalReferenceID As String, ByVal strOverrideAmount As String, ByVal strCardHolder As String, ByVal strExpDate As String, ByVal strAVSStreetAddress As String, ByVal strAVSZipCode As String, ByVal strAllowDuplicates As String, ByVal strRegisterNum As String, ByVal strTransactionId As String)
            ' Forwards all thirteen values plus a Nothing userState.
            Me.IssueRepeatSaleAsync(strName, strSiteId, strKey, strOrderNumber, strOriginalReferenceID, strOverrideAmount, strCardHolder, strExpDate, strAVSStreetAddress, strAVSZipCode, strAllowDuplicates, strRegisterNum, strTransactionId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub IssueRepeatSaleAsync(ByVal strName As String, ByVal strSiteId As String, ByVal strKey As String, ByVal strOrderNumber As String, ByVal strOriginalReferenceID As String, ByVal strOverrideAmount As String, ByVal strCardHolder As String, ByVal strExpDate As String, ByVal strAVSStreetAddress As String, ByVal strAVSZipCode As String, ByVal strAllowDuplicates As String, ByVal strRegisterNum As String, ByVal strTransactionId As String, ByVal userState As Object)
            If (Me.IssueRepeatSaleOperationCompleted Is Nothing) Then
                Me.IssueRepeatSaleOperationCompleted = AddressOf Me.OnIssueRepeatSaleOperationCompleted
            End If
            ' Thirteen entries are sent, with strExpDate placed after strCardHolder. This order
            ' differs from the keyed calls, where the expiry follows the card number.
            Me.InvokeAsync("IssueRepeatSale", New Object() {strName, strSiteId, strKey, strOrderNumber, strOriginalReferenceID, strOverrideAmount, strCardHolder, strExpDate, strAVSStreetAddress, strAVSZipCode, strAllowDuplicates, strRegisterNum, strTransactionId}, Me.IssueRepeatSaleOperationCompleted, userState)
        End Sub
        
        '''<remarks/>
        Private Sub OnIssueRepeatSaleOperationCompleted(ByVal arg As Object)
            ' Repackages the completion data into IssueRepeatSaleCompletedEventArgs only when a
            ' handler exists.
            If (Not (Me.IssueRepeatSaleCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent IssueRepeatSaleCompleted(Me, New IssueRepeatSaleCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://merchantwarehouse.com/MerchantWARE/Client3_1/TransactionRetail/IssueSwipe"& _ 
            "dEBTBalanceCheck", RequestNamespace:="http://merchantwarehouse.com/MerchantWARE/Client3_1/TransactionRetail", ResponseNamespace:="http://merchantwarehouse.com/MerchantWARE/Client3_1/TransactionRetail", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function IssueSwipedEBTBalanceCheck(ByVal strName As String, ByVal strSiteId As String, ByVal strKey As String, ByVal strOrderNumber As String, ByVal strTrackData As String, ByVal strPINBlock As String, ByVal strKeySerialNumber As String, ByVal strBasisType As String) As RetailEBTStatusInfo1
            ' Sends swiped track data with a PIN block and key serial number exactly as given, and
            ' carries no amount, register number or transaction id. The reply deserializes as
            ' RetailEBTStatusInfo1 rather than the card status type.
            Dim results() As Object = Me.Invoke("IssueSwipedEBTBalanceCheck", New Object() {strName, strSiteId, strKey, strOrderNumber, strTrackData, strPINBlock, strKeySerialNumber, strBasisType})
            ' Casting to RetailEBTStatusInfo1 is specific to the EBT operations. Code that treats
            ' every result as RetailTransactionStatusInfo2 would fail here.
            Return CType(results(0),RetailEBTStatusInfo1)
        End Function
        
        '''<remarks/>
        Public Overloads Sub IssueSwipedEBTBalanceCheckAsync(ByVal strName As String, ByVal strSiteId As String, ByVal strKey As String, ByVal strOrderNumber As String, ByVal strTrackData As String, ByVal strPINBlock As String, ByVal strKeySerialNumber As String, ByVal strBasisType As String)
            ' The balance-check overload without userState sends Nothing, so two overlapping
            ' checks cannot be told apart in the handler.
            Me.IssueSwipedEBTBalanceCheckAsync(strName, strSiteId, strKey, strOrderNumber, strTrackData, strPINBlock, strKeySerialNumber, strBasisType, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub IssueSwipedEBTBalanceCheckAsync(ByVal strName As String, ByVal strSiteId As String, ByVal strKey As String, ByVal strOrderNumber As String, ByVal strTrackData As String, ByVal strPINBlock As String, ByVal strKeySerialNumber As String, ByVal strBasisType As String, ByVal userState As Object)
            If (Me.IssueSwipedEBTBalanceCheckOperationCompleted Is Nothing) Then
                Me.IssueSwipedEBTBalanceCheckOperationCompleted = AddressOf Me.OnIssueSwipedEBTBalanceCheckOperationCompleted
            End If
            ' Eight arguments are sent. strBasisType is the last one and is forwarded as supplied,
            ' like the rest.
            Me.InvokeAsync("IssueSwipedEBTBalanceCheck", New Object() {strName, strSiteId, strKey, strOrderNumber, strTrackData, strPINBlock, strKeySerialNumber, strBasisType}, Me.IssueSwipedEBTBalanceCheckOperationCompleted, userState)
        End Sub
        
        '''<remarks/>
        Private Sub OnIssueSwipedEBTBalanceCheckOperationCompleted(ByVal arg As Object)
            ' The balance, or any error, reaches the caller only through
            ' IssueSwipedEBTBalanceCheckCompleted.
            If (Not (Me.IssueSwipedEBTBalanceCheckCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent IssueSwipedEBTBalanceCheckCompleted(Me, New IssueSwipedEBTBalanceCheckCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://merchantwarehouse.com/MerchantWARE/Client3_1/TransactionRetail/IssueSwipe"& _ 
            "dEBTCashBenefitSale", RequestNamespace:="http://merchantwarehouse.com/MerchantWARE/Client3_1/TransactionRetail", ResponseNamespace:="http://merchantwarehouse.com/MerchantWARE/Client3_1/TransactionRetail", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function IssueSwipedEBTCashBenefitSale(ByVal strName As String, ByVal strSiteId As String, ByVal strKey As String, ByVal strOrderNumber As String, ByVal strAmount As String, ByVal strTrackData As String, ByVal strPINBlock As String, ByVal strKeySerialNumber As String, ByVal strOverrideCardHolder As String, ByVal strSurchargeDetail As String, ByVal strCashbackInfo As String, ByVal strAllowDuplicates As String) As RetailEBTStatusInfo1
            ' This operation has the longest argument list among the EBT calls: surcharge,
            ' cashback and duplicate-flag strings follow the track and PIN data. Like the balance
            ' check, it sends no register number or transaction id.
            Dim results() As Object = Me.Invoke("IssueSwipedEBTCashBenefitSale", New Object() {strName, strSiteId, strKey, strOrderNumber, strAmount, strTrackData, strPINBlock, strKeySerialNumber, strOverrideCardHolder, strSurchargeDetail, strCashbackInfo, strAllowDuplicates})
            ' Returns the EBT status type, the same as IssueSwipedEBTBalanceCheck.
            Return CType(results(0),RetailEBTStatusInfo1)
        End Function
        
        '''<remarks/>
        Public Overloads Sub IssueSwipedEBTCashBenefitSaleAsync(ByVal strName As String, ByVal strSiteId As String, ByVal strKey As String, ByVal strOrderNumber As String, ByVal strAmount As String, ByVal strTrackData As String, ByVal strPINBlock As String, ByVal strKeySerialNumber As String, ByVal strOverrideCardHolder As String, ByVal strSurchargeDetail As String, ByVal strCashbackInfo As String, ByVal strAllowDuplicates As String)
            ' Forwards the twelve values with a Nothing userState.
            Me.IssueSwipedEBTCashBenefitSaleAsync(strName, strSiteId, strKey, strOrderNumber, strAmount, strTrackData, strPINBlock, strKeySerialNumber, strOverrideCardHolder, strSurchargeDetail, strCashbackInfo, strAllowDuplicates, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub IssueSwipedEBTCashBenefitSaleAsync(ByVal strName As String, ByVal strSiteId As String, ByVal strKey As String, ByVal strOrderNumber As String, ByVal strAmount As String, ByVal strTrackData As String, ByVal strPINBlock As String, ByVal strKeySerialNumber As String, ByVal strOverrideCardHolder As String, ByVal strSurchargeDetail As String, ByVal strCashbackInfo As String, ByVal strAllowDuplicates As String, ByVal userState As Object)
            ' Created on the first cash benefit sale started asynchronously, then shared by every
            ' later one on this instance.
            If (Me.IssueSwipedEBTCashBenefitSaleOperationCompleted Is Nothing) Then
                Me.IssueSwipedEBTCashBenefitSaleOperationCompleted = AddressOf Me.OnIssueSwipedEBTCashBenefitSaleOperationCompleted
            End If
            ' InvokeAsync returns immediately. The outcome arrives through
            ' OnIssueSwipedEBTCashBenefitSaleOperationCompleted on the context captured here.
            Me.InvokeAsync("IssueSwipedEBTCashBenefitSale", New Object() {strName, strSiteId, strKey, strOrderNumber, strAmount, strTrackData, strPINBlock, strKeySerialNumber, strOverrideCardHolder, strSurchargeDetail, strCashbackInfo, strAllowDuplicates}, Me.IssueSwipedEBTCashBenefitSaleOperationCompleted, userState)
        End Sub
        
        '''<remarks/>
        Private Sub OnIssueSwipedEBTCashBenefitSaleOperationCompleted(ByVal arg As Object)
            ' Without a subscriber, a completed or failed cash benefit sale raises nothing, so the
            ' caller never learns its result on the async path.
            If (Not (Me.IssueSwipedEBTCashBenefitSaleCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are passed through unchanged. The
                ' handler decides how to treat a fault, a cancellation or a declined sale.
                RaiseEvent IssueSwipedEBTCashBenefitSaleCompleted(Me, New IssueSwipedEBTCashBenefitSaleCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
    End Class
    
End Namespace
