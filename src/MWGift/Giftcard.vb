Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace MWGift
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3761.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="GiftcardSoap", [Namespace]:="http://schemas.merchantwarehouse.com/merchantware/40/Giftcard")>  _
    Partial Public Class Giftcard
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Holds the completion callback for ActivateCardAsync. It stays Nothing until the first
        ''' background call creates it, and later calls on this instance reuse it, so each
        ''' ActivateCard reply is routed through the same delegate bound to
        ''' OnActivateCardOperationCompleted.
        ''' </summary>
        Private ActivateCardOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Created lazily by the eight-argument AddPointsAsync and kept for the life of the
        ''' instance. The blocking AddPoints never reads it.
        ''' </summary>
        Private AddPointsOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Follows the same lazy pattern for AddValue. A second assignment would do no harm,
        ''' because it binds the same instance method again.
        ''' </summary>
        Private AddValueOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Bound to OnBalanceInquiryOperationCompleted on the first BalanceInquiryAsync call.
        ''' </summary>
        Private BalanceInquiryOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Callback field for ForceSaleAsync. It is Nothing until that method first runs.
        ''' </summary>
        Private ForceSaleOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Callback field for the RedeemPoints background path.
        ''' </summary>
        Private RedeemPointsOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Callback field for SaleAsync. It is shared by every background sale started on this
        ''' instance.
        ''' </summary>
        Private SaleOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' The keyed fields below mirror the swiped ones one for one. Each is filled only by its
        ''' own Async method.
        ''' </summary>
        Private ActivateCardKeyedOperationCompleted As System.Threading.SendOrPostCallback
        
        Private AddPointsKeyedOperationCompleted As System.Threading.SendOrPostCallback
        
        Private AddValueKeyedOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Callback field for ApplyTipAsync. It is set on first use, like the others.
        ''' </summary>
        Private ApplyTipOperationCompleted As System.Threading.SendOrPostCallback
        
        Private BalanceInquiryKeyedOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ForceSaleKeyedOperationCompleted As System.Threading.SendOrPostCallback
        
        Private RedeemPointsKeyedOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Callback field for RetrieveTransactionsAsync, whose results arrive as a GiftSummary4
        ''' rather than a gift response.
        ''' </summary>
        Private RetrieveTransactionsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SaleKeyedOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Callback field for TransferBalanceAsync.
        ''' </summary>
        Private TransferBalanceOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Callback field for VoidSaleAsync, the last of the per-operation callbacks.
        ''' </summary>
        Private VoidSaleOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' True means the current UseDefaultCredentials value must be kept, whether the caller
        ''' chose it or the constructor's non-local branch settled it. It is False only after the
        ''' constructor turned default credentials on for a localhost endpoint by itself, and that
        ''' lets the Url setter undo the choice once the endpoint leaves localhost.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        ''' <summary>
        ''' Loads the endpoint from settings and picks the credential behaviour for it. A settings
        ''' value that is not an absolute URI makes the local check throw UriFormatException, so
        ''' construction fails.
        ''' </summary>
        Public Sub New()
            MyBase.New
            ' The settings value is assigned through the shadowing Url property below, not
            ' MyBase.Url. The credential switch in that setter can only fire if the previous URL
            ' was already a localhost one.
            Me.Url = My.MySettings.Default.RM_MWGift_Giftcard
            ' A localhost URL on port 1024 or higher is sent with the current Windows credentials
            ' by default.
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                ' Going through the shadowing property sets the explicit flag to True as a side
                ' effect.
                Me.UseDefaultCredentials = true
                ' This must follow the line above. It resets the flag so that the credentials
                ' count as the constructor's choice, not the caller's. With the lines swapped, the
                ' flag would stay True and a later remote Url would keep sending default
                ' credentials.
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' Any other endpoint leaves UseDefaultCredentials at the base default and marks it
                ' as settled, so later Url changes never turn credentials off.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        ''' <summary>
        ''' Hides the base Url so that moving the endpoint off localhost can also drop default
        ''' credentials. Because it is Shadows rather than Overrides, code that holds this object as
        ''' a SoapHttpClientProtocol reaches the base property and skips that step.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                ' The old URL (MyBase.Url, read before the assignment below) is checked first, and
                ' AndAlso stops at the first False, so the new value is parsed only when the old
                ' URL was local and the flag is still False. Example: built for localhost on port
                ' 8080, the client has UseDefaultCredentials True and the flag False; setting a
                ' remote host next gives True, True, True, so credentials are switched off.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' Writes the base property directly so the flag stays False. Going through
                    ' Me.UseDefaultCredentials would wrongly record this as an explicit choice.
                    MyBase.UseDefaultCredentials = false
                End If
                ' The assignment comes after the check, because the check needs the previous URL.
                MyBase.Url = value
            End Set
        End Property
        
        ''' <summary>
        ''' Any write here, True or False, records an explicit choice that the Url setter will leave
        ''' alone from then on.
        ''' </summary>
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                MyBase.UseDefaultCredentials = value
                ' Once this is True, no URL change alters credentials, not even a move from
                ' localhost to a remote host.
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        ''' <summary>
        ''' Raised only for ActivateCardAsync calls, from OnActivateCardOperationCompleted. The
        ''' blocking ActivateCard returns its result directly and raises nothing.
        ''' </summary>
        Public Event ActivateCardCompleted As ActivateCardCompletedEventHandler
        
        ''' <summary>
        ''' Handlers receive an AddPointsCompletedEventArgs built from the base call's results
        ''' array, error, cancelled flag and userState.
        ''' </summary>
        Public Event AddPointsCompleted As AddPointsCompletedEventHandler
        
        ''' <summary>
        ''' Raised once per AddValueAsync call, and only if a handler is attached when the reply
        ''' arrives.
        ''' </summary>
        Public Event AddValueCompleted As AddValueCompletedEventHandler
        
        ''' <summary>
        ''' Carries the GiftLoyaltyResponse4 result of a background balance inquiry inside its event
        ''' args.
        ''' </summary>
        Public Event BalanceInquiryCompleted As BalanceInquiryCompletedEventHandler
        
        Public Event ForceSaleCompleted As ForceSaleCompletedEventHandler
        
        Public Event RedeemPointsCompleted As RedeemPointsCompletedEventHandler
        
        ''' <summary>
        ''' Background sales report here. A handler should check the args' Error and Cancelled
        ''' before it uses the result.
        ''' </summary>
        Public Event SaleCompleted As SaleCompletedEventHandler
        
        ''' <summary>
        ''' The keyed events follow the same rules as their swiped counterparts above.
        ''' </summary>
        Public Event ActivateCardKeyedCompleted As ActivateCardKeyedCompletedEventHandler
        
        Public Event AddPointsKeyedCompleted As AddPointsKeyedCompletedEventHandler
        
        Public Event AddValueKeyedCompleted As AddValueKeyedCompletedEventHandler
        
        Public Event ApplyTipCompleted As ApplyTipCompletedEventHandler
        
        Public Event BalanceInquiryKeyedCompleted As BalanceInquiryKeyedCompletedEventHandler
        
        Public Event ForceSaleKeyedCompleted As ForceSaleKeyedCompletedEventHandler
        
        Public Event RedeemPointsKeyedCompleted As RedeemPointsKeyedCompletedEventHandler
        
        ''' <summary>
        ''' Reports background transaction listings, whose payload is a GiftSummary4.
        ''' </summary>
        Public Event RetrieveTransactionsCompleted As RetrieveTransactionsCompletedEventHandler
        
        Public Event SaleKeyedCompleted As SaleKeyedCompletedEventHandler
        
        Public Event TransferBalanceCompleted As TransferBalanceCompletedEventHandler
        
        ''' <summary>
        ''' The last of the completion events. Every event is raised only by its own private
        ''' On...OperationCompleted method.
        ''' </summary>
        Public Event VoidSaleCompleted As VoidSaleCompletedEventHandler
        
        ''' <summary>
        ''' Uses the wrapped document/literal binding. The request element is named ActivateCard,
        ''' and each parameter becomes a child element under its own parameter name, so renaming a
        ''' parameter changes what the server receives. The SOAP action and namespaces must match
        ''' the binding declared on the class.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://schemas.merchantwarehouse.com/merchantware/40/Giftcard/ActivateCard", RequestNamespace:="http://schemas.merchantwarehouse.com/merchantware/40/Giftcard", ResponseNamespace:="http://schemas.merchantwarehouse.com/merchantware/40/Giftcard", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ActivateCard(ByVal merchantName As String, ByVal merchantSiteId As String, ByVal merchantKey As String, ByVal invoiceNumber As String, ByVal amount As String, ByVal trackData As String, ByVal extraData As String) As GiftResponse4
            ' Invoke finds the operation by this name string and serializes the array against this
            ' method's declared parameters. The string must therefore match the method name, and
            ' the array order must match the parameter order. The call blocks until a reply
            ' arrives or the base Timeout elapses. A SOAP fault surfaces as SoapException and a
            ' transport failure as WebException, both before the cast.
            Dim results() As Object = Me.Invoke("ActivateCard", New Object() {merchantName, merchantSiteId, merchantKey, invoiceNumber, amount, trackData, extraData})
            ' Index 0 holds the operation's return value, which the serializer has already read as
            ' the declared GiftResponse4.
            Return CType(results(0),GiftResponse4)
        End Function
        
        ''' <summary>
        ''' A convenience form that passes Nothing as userState, so the completed event's UserState
        ''' is Nothing.
        ''' </summary>
        Public Overloads Sub ActivateCardAsync(ByVal merchantName As String, ByVal merchantSiteId As String, ByVal merchantKey As String, ByVal invoiceNumber As String, ByVal amount As String, ByVal trackData As String, ByVal extraData As String)
            Me.ActivateCardAsync(merchantName, merchantSiteId, merchantKey, invoiceNumber, amount, trackData, extraData, Nothing)
        End Sub
        
        ''' <summary>
        ''' Starts the request in the background and returns at once. userState comes back in the
        ''' event's UserState and names this operation for CancelAsync; the base rejects a userState
        ''' that a pending operation already holds.
        ''' </summary>
        Public Overloads Sub ActivateCardAsync(ByVal merchantName As String, ByVal merchantSiteId As String, ByVal merchantKey As String, ByVal invoiceNumber As String, ByVal amount As String, ByVal trackData As String, ByVal extraData As String, ByVal userState As Object)
            ' Creates the shared callback only once per instance.
            If (Me.ActivateCardOperationCompleted Is Nothing) Then
                Me.ActivateCardOperationCompleted = AddressOf Me.OnActivateCardOperationCompleted
            End If
            ' The base captures the current synchronization context. When the call comes from a
            ' Windows Forms UI thread, the completion callback and the event therefore run back on
            ' that thread. The name string ties this call to the attributes on ActivateCard.
            Me.InvokeAsync("ActivateCard", New Object() {merchantName, merchantSiteId, merchantKey, invoiceNumber, amount, trackData, extraData}, Me.ActivateCardOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Receives the base's InvokeCompletedEventArgs boxed as Object and re-raises it as the
        ''' typed ActivateCardCompleted event.
        ''' </summary>
        Private Sub OnActivateCardOperationCompleted(ByVal arg As Object)
            ' ActivateCardCompletedEvent is the hidden delegate field that VB declares for the
            ' event. If it is Nothing, no handler is attached and the outcome, including any
            ' Error, is dropped. The test runs at completion time, so a handler added after the
            ' call but before the reply still receives it.
            If (Not (Me.ActivateCardCompletedEvent) Is Nothing) Then
                ' The base passes InvokeCompletedEventArgs to this callback, so the direct cast
                ' succeeds.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are forwarded unchanged. Results is the
                ' same kind of array whose first element the blocking call returns.
                RaiseEvent ActivateCardCompleted(Me, New ActivateCardCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Uses the same binding as ActivateCard, with AddPoints as the request element and SOAP
        ''' action. The declared return type makes the reply deserialize as GiftLoyaltyResponse4.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://schemas.merchantwarehouse.com/merchantware/40/Giftcard/AddPoints", RequestNamespace:="http://schemas.merchantwarehouse.com/merchantware/40/Giftcard", ResponseNamespace:="http://schemas.merchantwarehouse.com/merchantware/40/Giftcard", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function AddPoints(ByVal merchantName As String, ByVal merchantSiteId As String, ByVal merchantKey As String, ByVal invoiceNumber As String, ByVal amount As String, ByVal trackData As String, ByVal extraData As String) As GiftLoyaltyResponse4
            ' amount travels as text exactly as passed, and nothing here parses or checks it.
            ' Passing "10.00" sends 10.00 in the amount element, so formatting is up to the
            ' caller.
            Dim results() As Object = Me.Invoke("AddPoints", New Object() {merchantName, merchantSiteId, merchantKey, invoiceNumber, amount, trackData, extraData})
            ' The loyalty response type comes from the declared return type above, which the
            ' serializer used when it read the reply.
            Return CType(results(0),GiftLoyaltyResponse4)
        End Function
        
        ''' <summary>
        ''' The seven-argument form. It forwards to the overload below with Nothing as userState.
        ''' </summary>
        Public Overloads Sub AddPointsAsync(ByVal merchantName As String, ByVal merchantSiteId As String, ByVal merchantKey As String, ByVal invoiceNumber As String, ByVal amount As String, ByVal trackData As String, ByVal extraData As String)
            Me.AddPointsAsync(merchantName, merchantSiteId, merchantKey, invoiceNumber, amount, trackData, extraData, Nothing)
        End Sub
        
        ''' <summary>
        ''' The instance keeps the operation pending under userState until the reply arrives.
        ''' Calling CancelAsync with the same object ends it, and the event reports Cancelled.
        ''' </summary>
        Public Overloads Sub AddPointsAsync(ByVal merchantName As String, ByVal merchantSiteId As String, ByVal merchantKey As String, ByVal invoiceNumber As String, ByVal amount As String, ByVal trackData As String, ByVal extraData As String, ByVal userState As Object)
            If (Me.AddPointsOperationCompleted Is Nothing) Then
                Me.AddPointsOperationCompleted = AddressOf Me.OnAddPointsOperationCompleted
            End If
            ' Returns before the request completes. Network or server failures are not thrown
            ' here; they arrive later in the event's Error.
            Me.InvokeAsync("AddPoints", New Object() {merchantName, merchantSiteId, merchantKey, invoiceNumber, amount, trackData, extraData}, Me.AddPointsOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs on the context captured by InvokeAsync above, not on the thread that carried the
        ''' HTTP reply.
        ''' </summary>
        Private Sub OnAddPointsOperationCompleted(ByVal arg As Object)
            ' Skips building event args when nobody subscribes.
            If (Not (Me.AddPointsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent AddPointsCompleted(Me, New AddPointsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The AddValue request uses the swiped-card layout. Its reply is a GiftResponse4, like
        ''' ActivateCard's.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://schemas.merchantwarehouse.com/merchantware/40/Giftcard/AddValue", RequestNamespace:="http://schemas.merchantwarehouse.com/merchantware/40/Giftcard", ResponseNamespace:="http://schemas.merchantwarehouse.com/merchantware/40/Giftcard", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function AddValue(ByVal merchantName As String, ByVal merchantSiteId As String, ByVal merchantKey As String, ByVal invoiceNumber As String, ByVal amount As String, ByVal trackData As String, ByVal extraData As String) As GiftResponse4
            ' Indexes 0 to 2 carry the merchant name, site id and key, 3 the invoice number, 4 the
            ' amount, 5 the track data and 6 extraData. Every other seven-argument operation uses
            ' this layout, except that the keyed ones put cardNumber at index 5, ApplyTip puts a
            ' token there, and TransferBalance puts two card numbers at indexes 4 and 5.
            Dim results() As Object = Me.Invoke("AddValue", New Object() {merchantName, merchantSiteId, merchantKey, invoiceNumber, amount, trackData, extraData})
            Return CType(results(0),GiftResponse4)
        End Function
        
        Public Overloads Sub AddValueAsync(ByVal merchantName As String, ByVal merchantSiteId As String, ByVal merchantKey As String, ByVal invoiceNumber As String, ByVal amount As String, ByVal trackData As String, ByVal extraData As String)
            Me.AddValueAsync(merchantName, merchantSiteId, merchantKey, invoiceNumber, amount, trackData, extraData, Nothing)
        End Sub
        
        ''' <summary>
        ''' The background form of AddValue. Its outcome is reported only through AddValueCompleted.
        ''' </summary>
        Public Overloads Sub AddValueAsync(ByVal merchantName As String, ByVal merchantSiteId As String, ByVal merchantKey As String, ByVal invoiceNumber As String, ByVal amount As String, ByVal trackData As String, ByVal extraData As String, ByVal userState As Object)
            If (Me.AddValueOperationCompleted Is Nothing) Then
                Me.AddValueOperationCompleted = AddressOf Me.OnAddValueOperationCompleted
            End If
            ' Uses the operation name AddValue, so it shares the SOAP attributes of the blocking
            ' method.
            Me.InvokeAsync("AddValue", New Object() {merchantName, merchantSiteId, merchantKey, invoiceNumber, amount, trackData, extraData}, Me.AddValueOperationCompleted, userState)
        End Sub
        
        Private Sub OnAddValueOperationCompleted(ByVal arg As Object)
            ' With no subscriber to AddValueCompleted, a finished top-up leaves no trace on this
            ' client.
            If (Not (Me.AddValueCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent AddValueCompleted(Me, New AddValueCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The inquiry request carries no amount element. Its reply deserializes as
        ''' GiftLoyaltyResponse4.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://schemas.merchantwarehouse.com/merchantware/40/Giftcard/BalanceInquiry", RequestNamespace:="http://schemas.merchantwarehouse.com/merchantware/40/Giftcard", ResponseNamespace:="http://schemas.merchantwarehouse.com/merchantware/40/Giftcard", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function BalanceInquiry(ByVal merchantName As String, ByVal merchantSiteId As String, ByVal merchantKey As String, ByVal invoiceNumber As String, ByVal trackData As String, ByVal extraData As String) As GiftLoyaltyResponse4
            ' The array has six elements because an inquiry sends no amount, which puts trackData
            ' at index 4 instead of 5.
            Dim results() As Object = Me.Invoke("BalanceInquiry", New Object() {merchantName, merchantSiteId, merchantKey, invoiceNumber, trackData, extraData})
            Return CType(results(0),GiftLoyaltyResponse4)
        End Function
        
        Public Overloads Sub BalanceInquiryAsync(ByVal merchantName As String, ByVal merchantSiteId As String, ByVal merchantKey As String, ByVal invoiceNumber As String, ByVal trackData As String, ByVal extraData As String)
            Me.BalanceInquiryAsync(merchantName, merchantSiteId, merchantKey, invoiceNumber, trackData, extraData, Nothing)
        End Sub
        
        ''' <summary>
        ''' Takes the same six inputs as BalanceInquiry, plus userState.
        ''' </summary>
        Public Overloads Sub BalanceInquiryAsync(ByVal merchantName As String, ByVal merchantSiteId As String, ByVal merchantKey As String, ByVal invoiceNumber As String, ByVal trackData As String, ByVal extraData As String, ByVal userState As Object)
            If (Me.BalanceInquiryOperationCompleted Is Nothing) Then
                Me.BalanceInquiryOperationCompleted = AddressOf Me.OnBalanceInquiryOperationCompleted
            End If
            ' The six-element array here must stay in step with the parameter list of
            ' BalanceInquiry, not with the seven-argument operations.
            Me.InvokeAsync("BalanceInquiry", New Object() {merchantName, merchantSiteId, merchantKey, invoiceNumber, trackData, extraData}, Me.BalanceInquiryOperationCompleted, userState)
        End Sub
        
        Private Sub OnBalanceInquiryOperationCompleted(ByVal arg As Object)
            ' Inquiry results are discarded when no handler is attached.
            If (Not (Me.BalanceInquiryCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent BalanceInquiryCompleted(Me, New BalanceInquiryCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same parameter layout as Sale, sent under the ForceSale action and element name.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://schemas.merchantwarehouse.com/merchantware/40/Giftcard/ForceSale", RequestNamespace:="http://schemas.merchantwarehouse.com/merchantware/40/Giftcard", ResponseNamespace:="http://schemas.merchantwarehouse.com/merchantware/40/Giftcard", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ForceSale(ByVal merchantName As String, ByVal merchantSiteId As String, ByVal merchantKey As String, ByVal invoiceNumber As String, ByVal amount As String, ByVal trackData As String, ByVal extraData As String) As GiftResponse4
            ' Blocks like every other synchronous call here. In a Windows Forms app, calling it on
            ' the UI thread freezes the form until the reply arrives or the call times out.
            Dim results() As Object = Me.Invoke("ForceSale", New Object() {merchantName, merchantSiteId, merchantKey, invoiceNumber, amount, trackData, extraData})
            Return CType(results(0),GiftResponse4)
        End Function
        
        Public Overloads Sub ForceSaleAsync(ByVal merchantName As String, ByVal merchantSiteId As String, ByVal merchantKey As String, ByVal invoiceNumber As String, ByVal amount As String, ByVal trackData As String, ByVal extraData As String)
            Me.ForceSaleAsync(merchantName, merchantSiteId, merchantKey, invoiceNumber, amount, trackData, extraData, Nothing)
        End Sub
        
        ''' <summary>
        ''' Runs in the background; the ForceSaleCompleted event delivers the GiftResponse4 or the
        ''' error.
        ''' </summary>
        Public Overloads Sub ForceSaleAsync(ByVal merchantName As String, ByVal merchantSiteId As String, ByVal merchantKey As String, ByVal invoiceNumber As String, ByVal amount As String, ByVal trackData As String, ByVal extraData As String, ByVal userState As Object)
            If (Me.ForceSaleOperationCompleted Is Nothing) Then
                Me.ForceSaleOperationCompleted = AddressOf Me.OnForceSaleOperationCompleted
            End If
            ' Uses the callback created just above, or the one an earlier call already stored.
            Me.InvokeAsync("ForceSale", New Object() {merchantName, merchantSiteId, merchantKey, invoiceNumber, amount, trackData, extraData}, Me.ForceSaleOperationCompleted, userState)
        End Sub
        
        Private Sub OnForceSaleOperationCompleted(ByVal arg As Object)
            ' The typed args are built only when someone listens.
            If (Not (Me.ForceSaleCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ForceSaleCompleted(Me, New ForceSaleCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sent under RedeemPoints. The reply is a loyalty response, like AddPoints and
        ''' BalanceInquiry.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://schemas.merchantwarehouse.com/merchantware/40/Giftcard/RedeemPoints", RequestNamespace:="http://schemas.merchantwarehouse.com/merchantware/40/Giftcard", ResponseNamespace:="http://schemas.merchantwarehouse.com/merchantware/40/Giftcard", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function RedeemPoints(ByVal merchantName As String, ByVal merchantSiteId As String, ByVal merchantKey As String, ByVal invoiceNumber As String, ByVal amount As String, ByVal trackData As String, ByVal extraData As String) As GiftLoyaltyResponse4
            ' amount is passed through as text, and the array follows the swiped seven-argument
            ' layout.
            Dim results() As Object = Me.Invoke("RedeemPoints", New Object() {merchantName, merchantSiteId, merchantKey, invoiceNumber, amount, trackData, extraData})
            Return CType(results(0),GiftLoyaltyResponse4)
        End Function
        
        Public Overloads Sub RedeemPointsAsync(ByVal merchantName As String, ByVal merchantSiteId As String, ByVal merchantKey As String, ByVal invoiceNumber As String, ByVal amount As String, ByVal trackData As String, ByVal extraData As String)
            Me.RedeemPointsAsync(merchantName, merchantSiteId, merchantKey, invoiceNumber, amount, trackData, extraData, Nothing)
        End Sub
        
        ''' <summary>
        ''' Background redemption. Cancelling through CancelAsync with the same userState ends the
        ''' pending operation, and the event then reports Cancelled.
        ''' </summary>
        Public Overloads Sub RedeemPointsAsync(ByVal merchantName As String, ByVal merchantSiteId As String, ByVal merchantKey As String, ByVal invoiceNumber As String, ByVal amount As String, ByVal trackData As String, ByVal extraData As String, ByVal userState As Object)
            If (Me.RedeemPointsOperationCompleted Is Nothing) Then
                Me.RedeemPointsOperationCompleted = AddressOf Me.OnRedeemPointsOperationCompleted
            End If
            ' The name string must stay RedeemPoints so the base finds the attributed method.
            Me.InvokeAsync("RedeemPoints", New Object() {merchantName, merchantSiteId, merchantKey, invoiceNumber, amount, trackData, extraData}, Me.RedeemPointsOperationCompleted, userState)
        End Sub
        
        Private Sub OnRedeemPointsOperationCompleted(ByVal arg As Object)
            ' A redemption that completes with no subscriber is not reported anywhere.
            If (Not (Me.RedeemPointsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent RedeemPointsCompleted(Me, New RedeemPointsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The plain swiped sale. The keyed, forced and tip variants below and above share its
        ''' layout apart from the card field.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://schemas.merchantwarehouse.com/merchantware/40/Giftcard/Sale", RequestNamespace:="http://schemas.merchantwarehouse.com/merchantware/40/Giftcard", ResponseNamespace:="http://schemas.merchantwarehouse.com/merchantware/40/Giftcard", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Sale(ByVal merchantName As String, ByVal merchantSiteId As String, ByVal merchantKey As String, ByVal invoiceNumber As String, ByVal amount As String, ByVal trackData As String, ByVal extraData As String) As GiftResponse4
            ' Track data goes at index 5. A keyed sale sends a card number in that slot instead,
            ' under a different element name.
            Dim results() As Object = Me.Invoke("Sale", New Object() {merchantName, merchantSiteId, merchantKey, invoiceNumber, amount, trackData, extraData})
            ' The GiftResponse4 is returned to the caller as read from the reply.
            Return CType(results(0),GiftResponse4)
        End Function
        
        Public Overloads Sub SaleAsync(ByVal merchantName As String, ByVal merchantSiteId As String, ByVal merchantKey As String, ByVal invoiceNumber As String, ByVal amount As String, ByVal trackData As String, ByVal extraData As String)
            Me.SaleAsync(merchantName, merchantSiteId, merchantKey, invoiceNumber, amount, trackData, extraData, Nothing)
        End Sub
        
        ''' <summary>
        ''' The background sale. userState lets a caller tell apart several sales that are in flight
        ''' on one instance.
        ''' </summary>
        Public Overloads Sub SaleAsync(ByVal merchantName As String, ByVal merchantSiteId As String, ByVal merchantKey As String, ByVal invoiceNumber As String, ByVal amount As String, ByVal trackData As String, ByVal extraData As String, ByVal userState As Object)
            If (Me.SaleOperationCompleted Is Nothing) Then
                Me.SaleOperationCompleted = AddressOf Me.OnSaleOperationCompleted
            End If
            ' Failures surface later in SaleCompleted's Error, not here.
            Me.InvokeAsync("Sale", New Object() {merchantName, merchantSiteId, merchantKey, invoiceNumber, amount, trackData, extraData}, Me.SaleOperationCompleted, userState)
        End Sub
        
        Private Sub OnSaleOperationCompleted(ByVal arg As Object)
            ' The check happens when the reply arrives, not when the sale starts.
            If (Not (Me.SaleCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SaleCompleted(Me, New SaleCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The keyed form of ActivateCard. Because of the wrapped binding, the cardNumber parameter
        ''' name becomes the element name sent in place of trackData.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://schemas.merchantwarehouse.com/merchantware/40/Giftcard/ActivateCardKeyed", RequestNamespace:="http://schemas.merchantwarehouse.com/merchantware/40/Giftcard", ResponseNamespace:="http://schemas.merchantwarehouse.com/merchantware/40/Giftcard", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ActivateCardKeyed(ByVal merchantName As String, ByVal merchantSiteId As String, ByVal merchantKey As String, ByVal invoiceNumber As String, ByVal amount As String, ByVal cardNumber As String, ByVal extraData As String) As GiftResponse4
            ' cardNumber occupies the slot that trackData holds in ActivateCard.
            Dim results() As Object = Me.Invoke("ActivateCardKeyed", New Object() {merchantName, merchantSiteId, merchantKey, invoiceNumber, amount, cardNumber, extraData})
            Return CType(results(0),GiftResponse4)
        End Function
        
        Public Overloads Sub ActivateCardKeyedAsync(ByVal merchantName As String, ByVal merchantSiteId As String, ByVal merchantKey As String, ByVal invoiceNumber As String, ByVal amount As String, ByVal cardNumber As String, ByVal extraData As String)
            Me.ActivateCardKeyedAsync(merchantName, merchantSiteId, merchantKey, invoiceNumber, amount, cardNumber, extraData, Nothing)
        End Sub
        
        ''' <summary>
        ''' The background keyed activation, reported through ActivateCardKeyedCompleted.
        ''' </summary>
        Public Overloads Sub ActivateCardKeyedAsync(ByVal merchantName As String, ByVal merchantSiteId As String, ByVal merchantKey As String, ByVal invoiceNumber As String, ByVal amount As String, ByVal cardNumber As String, ByVal extraData As String, ByVal userState As Object)
            If (Me.ActivateCardKeyedOperationCompleted Is Nothing) Then
                Me.ActivateCardKeyedOperationCompleted = AddressOf Me.OnActivateCardKeyedOperationCompleted
            End If
            Me.InvokeAsync("ActivateCardKeyed", New Object() {merchantName, merchantSiteId, merchantKey, invoiceNumber, amount, cardNumber, extraData}, Me.ActivateCardKeyedOperationCompleted, userState)
        End Sub
        
        Private Sub OnActivateCardKeyedOperationCompleted(ByVal arg As Object)
            ' Uses the keyed event's own hidden delegate field, separate from the swiped one.
            If (Not (Me.ActivateCardKeyedCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ActivateCardKeyedCompleted(Me, New ActivateCardKeyedCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The keyed AddPoints. It returns a loyalty response, like the swiped version.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://schemas.merchantwarehouse.com/merchantware/40/Giftcard/AddPointsKeyed", RequestNamespace:="http://schemas.merchantwarehouse.com/merchantware/40/Giftcard", ResponseNamespace:="http://schemas.merchantwarehouse.com/merchantware/40/Giftcard", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function AddPointsKeyed(ByVal merchantName As String, ByVal merchantSiteId As String, ByVal merchantKey As String, ByVal invoiceNumber As String, ByVal amount As String, ByVal cardNumber As String, ByVal extraData As String) As GiftLoyaltyResponse4
            ' Same order as AddPoints, with the card number at index 5.
            Dim results() As Object = Me.Invoke("AddPointsKeyed", New Object() {merchantName, merchantSiteId, merchantKey, invoiceNumber, amount, cardNumber, extraData})
            Return CType(results(0),GiftLoyaltyResponse4)
        End Function
        
        Public Overloads Sub AddPointsKeyedAsync(ByVal merchantName As String, ByVal merchantSiteId As String, ByVal merchantKey As String, ByVal invoiceNumber As String, ByVal amount As String, ByVal cardNumber As String, ByVal extraData As String)
            Me.AddPointsKeyedAsync(merchantName, merchantSiteId, merchantKey, invoiceNumber, amount, cardNumber, extraData, Nothing)
        End Sub
        
        ''' <summary>
        ''' Background keyed points. The callback field for it is filled on first use.
        ''' </summary>
        Public Overloads Sub AddPointsKeyedAsync(ByVal merchantName As String, ByVal merchantSiteId As String, ByVal merchantKey As String, ByVal invoiceNumber As String, ByVal amount As String, ByVal cardNumber As String, ByVal extraData As String, ByVal userState As Object)
            If (Me.AddPointsKeyedOperationCompleted Is Nothing) Then
                Me.AddPointsKeyedOperationCompleted = AddressOf Me.OnAddPointsKeyedOperationCompleted
            End If
            Me.InvokeAsync("AddPointsKeyed", New Object() {merchantName, merchantSiteId, merchantKey, invoiceNumber, amount, cardNumber, extraData}, Me.AddPointsKeyedOperationCompleted, userState)
        End Sub
        
        Private Sub OnAddPointsKeyedOperationCompleted(ByVal arg As Object)
            If (Not (Me.AddPointsKeyedCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent AddPointsKeyedCompleted(Me, New AddPointsKeyedCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The keyed AddValue, sending a card number instead of track data.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://schemas.merchantwarehouse.com/merchantware/40/Giftcard/AddValueKeyed", RequestNamespace:="http://schemas.merchantwarehouse.com/merchantware/40/Giftcard", ResponseNamespace:="http://schemas.merchantwarehouse.com/merchantware/40/Giftcard", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function AddValueKeyed(ByVal merchantName As String, ByVal merchantSiteId As String, ByVal merchantKey As String, ByVal invoiceNumber As String, ByVal amount As String, ByVal cardNumber As String, ByVal extraData As String) As GiftResponse4
            ' The seven elements follow the keyed layout.
            Dim results() As Object = Me.Invoke("AddValueKeyed", New Object() {merchantName, merchantSiteId, merchantKey, invoiceNumber, amount, cardNumber, extraData})
            Return CType(results(0),GiftResponse4)
        End Function
        
        Public Overloads Sub AddValueKeyedAsync(ByVal merchantName As String, ByVal merchantSiteId As String, ByVal merchantKey As String, ByVal invoiceNumber As String, ByVal amount As String, ByVal cardNumber As String, ByVal extraData As String)
            Me.AddValueKeyedAsync(merchantName, merchantSiteId, merchantKey, invoiceNumber, amount, cardNumber, extraData, Nothing)
        End Sub
        
        ''' <summary>
        ''' Background keyed top-up, reported by AddValueKeyedCompleted.
        ''' </summary>
        Public Overloads Sub AddValueKeyedAsync(ByVal merchantName As String, ByVal merchantSiteId As String, ByVal merchantKey As String, ByVal invoiceNumber As String, ByVal amount As String, ByVal cardNumber As String, ByVal extraData As String, ByVal userState As Object)
            If (Me.AddValueKeyedOperationCompleted Is Nothing) Then
                Me.AddValueKeyedOperationCompleted = AddressOf Me.OnAddValueKeyedOperationCompleted
            End If
            Me.InvokeAsync("AddValueKeyed", New Object() {merchantName, merchantSiteId, merchantKey, invoiceNumber, amount, cardNumber, extraData}, Me.AddValueKeyedOperationCompleted, userState)
        End Sub
        
        Private Sub OnAddValueKeyedOperationCompleted(ByVal arg As Object)
            If (Not (Me.AddValueKeyedCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent AddValueKeyedCompleted(Me, New AddValueKeyedCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' ApplyTip sends a token instead of card data. The token is passed through unchanged as
        ''' the sixth argument, and amount as the fifth.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://schemas.merchantwarehouse.com/merchantware/40/Giftcard/ApplyTip", RequestNamespace:="http://schemas.merchantwarehouse.com/merchantware/40/Giftcard", ResponseNamespace:="http://schemas.merchantwarehouse.com/merchantware/40/Giftcard", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ApplyTip(ByVal merchantName As String, ByVal merchantSiteId As String, ByVal merchantKey As String, ByVal invoiceNumber As String, ByVal amount As String, ByVal token As String, ByVal extraData As String) As GiftResponse4
            ' The token sits at index 5, where swiped operations put trackData.
            Dim results() As Object = Me.Invoke("ApplyTip", New Object() {merchantName, merchantSiteId, merchantKey, invoiceNumber, amount, token, extraData})
            Return CType(results(0),GiftResponse4)
        End Function
        
        Public Overloads Sub ApplyTipAsync(ByVal merchantName As String, ByVal merchantSiteId As String, ByVal merchantKey As String, ByVal invoiceNumber As String, ByVal amount As String, ByVal token As String, ByVal extraData As String)
            Me.ApplyTipAsync(merchantName, merchantSiteId, merchantKey, invoiceNumber, amount, token, extraData, Nothing)
        End Sub
        
        ''' <summary>
        ''' The background tip. Its outcome, including failures, arrives only through
        ''' ApplyTipCompleted.
        ''' </summary>
        Public Overloads Sub ApplyTipAsync(ByVal merchantName As String, ByVal merchantSiteId As String, ByVal merchantKey As String, ByVal invoiceNumber As String, ByVal amount As String, ByVal token As String, ByVal extraData As String, ByVal userState As Object)
            If (Me.ApplyTipOperationCompleted Is Nothing) Then
                Me.ApplyTipOperationCompleted = AddressOf Me.OnApplyTipOperationCompleted
            End If
            ' The name string ApplyTip links this call to the attributes above.
            Me.InvokeAsync("ApplyTip", New Object() {merchantName, merchantSiteId, merchantKey, invoiceNumber, amount, token, extraData}, Me.ApplyTipOperationCompleted, userState)
        End Sub
        
        Private Sub OnApplyTipOperationCompleted(ByVal arg As Object)
            If (Not (Me.ApplyTipCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ApplyTipCompleted(Me, New ApplyTipCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The keyed balance inquiry. Like the swiped one, it has no amount.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://schemas.merchantwarehouse.com/merchantware/40/Giftcard/BalanceInquiryKeyed", RequestNamespace:="http://schemas.merchantwarehouse.com/merchantware/40/Giftcard", ResponseNamespace:="http://schemas.merchantwarehouse.com/merchantware/40/Giftcard", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function BalanceInquiryKeyed(ByVal merchantName As String, ByVal merchantSiteId As String, ByVal merchantKey As String, ByVal invoiceNumber As String, ByVal cardNumber As String, ByVal extraData As String) As GiftLoyaltyResponse4
            ' Six elements, with cardNumber at index 4.
            Dim results() As Object = Me.Invoke("BalanceInquiryKeyed", New Object() {merchantName, merchantSiteId, merchantKey, invoiceNumber, cardNumber, extraData})
            Return CType(results(0),GiftLoyaltyResponse4)
        End Function
        
        Public Overloads Sub BalanceInquiryKeyedAsync(ByVal merchantName As String, ByVal merchantSiteId As String, ByVal merchantKey As String, ByVal invoiceNumber As String, ByVal cardNumber As String, ByVal extraData As String)
            Me.BalanceInquiryKeyedAsync(merchantName, merchantSiteId, merchantKey, invoiceNumber, cardNumber, extraData, Nothing)
        End Sub
        
        ''' <summary>
        ''' Background keyed inquiry. It returns immediately and reports a GiftLoyaltyResponse4
        ''' later.
        ''' </summary>
        Public Overloads Sub BalanceInquiryKeyedAsync(ByVal merchantName As String, ByVal merchantSiteId As String, ByVal merchantKey As String, ByVal invoiceNumber As String, ByVal cardNumber As String, ByVal extraData As String, ByVal userState As Object)
            If (Me.BalanceInquiryKeyedOperationCompleted Is Nothing) Then
                Me.BalanceInquiryKeyedOperationCompleted = AddressOf Me.OnBalanceInquiryKeyedOperationCompleted
            End If
            Me.InvokeAsync("BalanceInquiryKeyed", New Object() {merchantName, merchantSiteId, merchantKey, invoiceNumber, cardNumber, extraData}, Me.BalanceInquiryKeyedOperationCompleted, userState)
        End Sub
        
        Private Sub OnBalanceInquiryKeyedOperationCompleted(ByVal arg As Object)
            If (Not (Me.BalanceInquiryKeyedCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent BalanceInquiryKeyedCompleted(Me, New BalanceInquiryKeyedCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The keyed forced sale, with the same layout as SaleKeyed.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://schemas.merchantwarehouse.com/merchantware/40/Giftcard/ForceSaleKeyed", RequestNamespace:="http://schemas.merchantwarehouse.com/merchantware/40/Giftcard", ResponseNamespace:="http://schemas.merchantwarehouse.com/merchantware/40/Giftcard", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ForceSaleKeyed(ByVal merchantName As String, ByVal merchantSiteId As String, ByVal merchantKey As String, ByVal invoiceNumber As String, ByVal amount As String, ByVal cardNumber As String, ByVal extraData As String) As GiftResponse4
            ' Arguments are in declared order, with the card number at index 5.
            Dim results() As Object = Me.Invoke("ForceSaleKeyed", New Object() {merchantName, merchantSiteId, merchantKey, invoiceNumber, amount, cardNumber, extraData})
            Return CType(results(0),GiftResponse4)
        End Function
        
        Public Overloads Sub ForceSaleKeyedAsync(ByVal merchantName As String, ByVal merchantSiteId As String, ByVal merchantKey As String, ByVal invoiceNumber As String, ByVal amount As String, ByVal cardNumber As String, ByVal extraData As String)
            Me.ForceSaleKeyedAsync(merchantName, merchantSiteId, merchantKey, invoiceNumber, amount, cardNumber, extraData, Nothing)
        End Sub
        
        ''' <summary>
        ''' Background keyed forced sale, reported through ForceSaleKeyedCompleted.
        ''' </summary>
        Public Overloads Sub ForceSaleKeyedAsync(ByVal merchantName As String, ByVal merchantSiteId As String, ByVal merchantKey As String, ByVal invoiceNumber As String, ByVal amount As String, ByVal cardNumber As String, ByVal extraData As String, ByVal userState As Object)
            If (Me.ForceSaleKeyedOperationCompleted Is Nothing) Then
                Me.ForceSaleKeyedOperationCompleted = AddressOf Me.OnForceSaleKeyedOperationCompleted
            End If
            Me.InvokeAsync("ForceSaleKeyed", New Object() {merchantName, merchantSiteId, merchantKey, invoiceNumber, amount, cardNumber, extraData}, Me.ForceSaleKeyedOperationCompleted, userState)
        End Sub
        
        Private Sub OnForceSaleKeyedOperationCompleted(ByVal arg As Object)
            If (Not (Me.ForceSaleKeyedCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ForceSaleKeyedCompleted(Me, New ForceSaleKeyedCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The keyed redemption. The reply is a loyalty response.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://schemas.merchantwarehouse.com/merchantware/40/Giftcard/RedeemPointsKeyed", RequestNamespace:="http://schemas.merchantwarehouse.com/merchantware/40/Giftcard", ResponseNamespace:="http://schemas.merchantwarehouse.com/merchantware/40/Giftcard", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function RedeemPointsKeyed(ByVal merchantName As String, ByVal merchantSiteId As String, ByVal merchantKey As String, ByVal invoiceNumber As String, ByVal amount As String, ByVal cardNumber As String, ByVal extraData As String) As GiftLoyaltyResponse4
            ' The seven elements follow the keyed layout.
            Dim results() As Object = Me.Invoke("RedeemPointsKeyed", New Object() {merchantName, merchantSiteId, merchantKey, invoiceNumber, amount, cardNumber, extraData})
            Return CType(results(0),GiftLoyaltyResponse4)
        End Function
        
        Public Overloads Sub RedeemPointsKeyedAsync(ByVal merchantName As String, ByVal merchantSiteId As String, ByVal merchantKey As String, ByVal invoiceNumber As String, ByVal amount As String, ByVal cardNumber As String, ByVal extraData As String)
            Me.RedeemPointsKeyedAsync(merchantName, merchantSiteId, merchantKey, invoiceNumber, amount, cardNumber, extraData, Nothing)
        End Sub
        
        ''' <summary>
        ''' Background keyed redemption. userState comes back in the event args.
        ''' </summary>
        Public Overloads Sub RedeemPointsKeyedAsync(ByVal merchantName As String, ByVal merchantSiteId As String, ByVal merchantKey As String, ByVal invoiceNumber As String, ByVal amount As String, ByVal cardNumber As String, ByVal extraData As String, ByVal userState As Object)
            If (Me.RedeemPointsKeyedOperationCompleted Is Nothing) Then
                Me.RedeemPointsKeyedOperationCompleted = AddressOf Me.OnRedeemPointsKeyedOperationCompleted
            End If
            Me.InvokeAsync("RedeemPointsKeyed", New Object() {merchantName, merchantSiteId, merchantKey, invoiceNumber, amount, cardNumber, extraData}, Me.RedeemPointsKeyedOperationCompleted, userState)
        End Sub
        
        Private Sub OnRedeemPointsKeyedOperationCompleted(ByVal arg As Object)
            If (Not (Me.RedeemPointsKeyedCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent RedeemPointsKeyedCompleted(Me, New RedeemPointsKeyedCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sends only the merchant credentials and extraData, with no invoice, amount or card. The
        ''' reply deserializes as GiftSummary4.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://schemas.merchantwarehouse.com/merchantware/40/Giftcard/RetrieveTransactions", RequestNamespace:="http://schemas.merchantwarehouse.com/merchantware/40/Giftcard", ResponseNamespace:="http://schemas.merchantwarehouse.com/merchantware/40/Giftcard", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function RetrieveTransactions(ByVal merchantName As String, ByVal merchantSiteId As String, ByVal merchantKey As String, ByVal extraData As String) As GiftSummary4
            ' A four-element array. Its order must match the four declared parameters.
            Dim results() As Object = Me.Invoke("RetrieveTransactions", New Object() {merchantName, merchantSiteId, merchantKey, extraData})
            ' The summary object is returned as read from the reply.
            Return CType(results(0),GiftSummary4)
        End Function
        
        Public Overloads Sub RetrieveTransactionsAsync(ByVal merchantName As String, ByVal merchantSiteId As String, ByVal merchantKey As String, ByVal extraData As String)
            Me.RetrieveTransactionsAsync(merchantName, merchantSiteId, merchantKey, extraData, Nothing)
        End Sub
        
        ''' <summary>
        ''' The background listing, which takes four inputs plus userState.
        ''' </summary>
        Public Overloads Sub RetrieveTransactionsAsync(ByVal merchantName As String, ByVal merchantSiteId As String, ByVal merchantKey As String, ByVal extraData As String, ByVal userState As Object)
            If (Me.RetrieveTransactionsOperationCompleted Is Nothing) Then
                Me.RetrieveTransactionsOperationCompleted = AddressOf Me.OnRetrieveTransactionsOperationCompleted
            End If
            ' Calls through the name RetrieveTransactions, so it reuses that method's binding.
            Me.InvokeAsync("RetrieveTransactions", New Object() {merchantName, merchantSiteId, merchantKey, extraData}, Me.RetrieveTransactionsOperationCompleted, userState)
        End Sub
        
        Private Sub OnRetrieveTransactionsOperationCompleted(ByVal arg As Object)
            ' Listing results are dropped when no handler is attached.
            If (Not (Me.RetrieveTransactionsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent RetrieveTransactionsCompleted(Me, New RetrieveTransactionsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The keyed sale. Its cardNumber element replaces the trackData element of Sale.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://schemas.merchantwarehouse.com/merchantware/40/Giftcard/SaleKeyed", RequestNamespace:="http://schemas.merchantwarehouse.com/merchantware/40/Giftcard", ResponseNamespace:="http://schemas.merchantwarehouse.com/merchantware/40/Giftcard", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SaleKeyed(ByVal merchantName As String, ByVal merchantSiteId As String, ByVal merchantKey As String, ByVal invoiceNumber As String, ByVal amount As String, ByVal cardNumber As String, ByVal extraData As String) As GiftResponse4
            ' The card number sits at index 5.
            Dim results() As Object = Me.Invoke("SaleKeyed", New Object() {merchantName, merchantSiteId, merchantKey, invoiceNumber, amount, cardNumber, extraData})
            Return CType(results(0),GiftResponse4)
        End Function
        
        Public Overloads Sub SaleKeyedAsync(ByVal merchantName As String, ByVal merchantSiteId As String, ByVal merchantKey As String, ByVal invoiceNumber As String, ByVal amount As String, ByVal cardNumber As String, ByVal extraData As String)
            Me.SaleKeyedAsync(merchantName, merchantSiteId, merchantKey, invoiceNumber, amount, cardNumber, extraData, Nothing)
        End Sub
        
        ''' <summary>
        ''' Background keyed sale, reported through SaleKeyedCompleted.
        ''' </summary>
        Public Overloads Sub SaleKeyedAsync(ByVal merchantName As String, ByVal merchantSiteId As String, ByVal merchantKey As String, ByVal invoiceNumber As String, ByVal amount As String, ByVal cardNumber As String, ByVal extraData As String, ByVal userState As Object)
            If (Me.SaleKeyedOperationCompleted Is Nothing) Then
                Me.SaleKeyedOperationCompleted = AddressOf Me.OnSaleKeyedOperationCompleted
            End If
            Me.InvokeAsync("SaleKeyed", New Object() {merchantName, merchantSiteId, merchantKey, invoiceNumber, amount, cardNumber, extraData}, Me.SaleKeyedOperationCompleted, userState)
        End Sub
        
        Private Sub OnSaleKeyedOperationCompleted(ByVal arg As Object)
            If (Not (Me.SaleKeyedCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SaleKeyedCompleted(Me, New SaleKeyedCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Carries two card numbers and no amount element. The source card is sent before the
        ''' recipient card.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://schemas.merchantwarehouse.com/merchantware/40/Giftcard/TransferBalance", RequestNamespace:="http://schemas.merchantwarehouse.com/merchantware/40/Giftcard", ResponseNamespace:="http://schemas.merchantwarehouse.com/merchantware/40/Giftcard", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function TransferBalance(ByVal merchantName As String, ByVal merchantSiteId As String, ByVal merchantKey As String, ByVal invoiceNumber As String, ByVal sourceCardNumber As String, ByVal recipientCardNumber As String, ByVal extraData As String) As GiftResponse4
            ' Index 4 is the source card and index 5 the recipient card. Swapping them in the
            ' array would swap their roles on the wire.
            Dim results() As Object = Me.Invoke("TransferBalance", New Object() {merchantName, merchantSiteId, merchantKey, invoiceNumber, sourceCardNumber, recipientCardNumber, extraData})
            Return CType(results(0),GiftResponse4)
        End Function
        
        Public Overloads Sub TransferBalanceAsync(ByVal merchantName As String, ByVal merchantSiteId As String, ByVal merchantKey As String, ByVal invoiceNumber As String, ByVal sourceCardNumber As String, ByVal recipientCardNumber As String, ByVal extraData As String)
            Me.TransferBalanceAsync(merchantName, merchantSiteId, merchantKey, invoiceNumber, sourceCardNumber, recipientCardNumber, extraData, Nothing)
        End Sub
        
        ''' <summary>
        ''' Background transfer, with the same argument order as the blocking call.
        ''' </summary>
        Public Overloads Sub TransferBalanceAsync(ByVal merchantName As String, ByVal merchantSiteId As String, ByVal merchantKey As String, ByVal invoiceNumber As String, ByVal sourceCardNumber As String, ByVal recipientCardNumber As String, ByVal extraData As String, ByVal userState As Object)
            If (Me.TransferBalanceOperationCompleted Is Nothing) Then
                Me.TransferBalanceOperationCompleted = AddressOf Me.OnTransferBalanceOperationCompleted
            End If
            ' The operation name TransferBalance links this call to the binding above.
            Me.InvokeAsync("TransferBalance", New Object() {merchantName, merchantSiteId, merchantKey, invoiceNumber, sourceCardNumber, recipientCardNumber, extraData}, Me.TransferBalanceOperationCompleted, userState)
        End Sub
        
        Private Sub OnTransferBalanceOperationCompleted(ByVal arg As Object)
            If (Not (Me.TransferBalanceCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent TransferBalanceCompleted(Me, New TransferBalanceCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' VoidSale takes a token and no amount. The token is sent unchanged as the fifth argument.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://schemas.merchantwarehouse.com/merchantware/40/Giftcard/VoidSale", RequestNamespace:="http://schemas.merchantwarehouse.com/merchantware/40/Giftcard", ResponseNamespace:="http://schemas.merchantwarehouse.com/merchantware/40/Giftcard", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function VoidSale(ByVal merchantName As String, ByVal merchantSiteId As String, ByVal merchantKey As String, ByVal invoiceNumber As String, ByVal token As String, ByVal extraData As String) As GiftResponse4
            ' Six elements, with the token at index 4.
            Dim results() As Object = Me.Invoke("VoidSale", New Object() {merchantName, merchantSiteId, merchantKey, invoiceNumber, token, extraData})
            ' The void's outcome comes back as a GiftResponse4.
            Return CType(results(0),GiftResponse4)
        End Function
        
        Public Overloads Sub VoidSaleAsync(ByVal merchantName As String, ByVal merchantSiteId As String, ByVal merchantKey As String, ByVal invoiceNumber As String, ByVal token As String, ByVal extraData As String)
            Me.VoidSaleAsync(merchantName, merchantSiteId, merchantKey, invoiceNumber, token, extraData, Nothing)
        End Sub
        
        ''' <summary>
        ''' Background void, reported through VoidSaleCompleted.
        ''' </summary>
        Public Overloads Sub VoidSaleAsync(ByVal merchantName As String, ByVal merchantSiteId As String, ByVal merchantKey As String, ByVal invoiceNumber As String, ByVal token As String, ByVal extraData As String, ByVal userState As Object)
            If (Me.VoidSaleOperationCompleted Is Nothing) Then
                Me.VoidSaleOperationCompleted = AddressOf Me.OnVoidSaleOperationCompleted
            End If
            ' Uses the shared callback field for VoidSale.
            Me.InvokeAsync("VoidSale", New Object() {merchantName, merchantSiteId, merchantKey, invoiceNumber, token, extraData}, Me.VoidSaleOperationCompleted, userState)
        End Sub
        
        Private Sub OnVoidSaleOperationCompleted(ByVal arg As Object)
            ' With no subscriber, the void's outcome is not reported.
            If (Not (Me.VoidSaleCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent VoidSaleCompleted(Me, New VoidSaleCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Public Shadows exposes the base CancelAsync, which is protected on the base class. It
        ''' ends the pending operation that was started with the same userState, and that
        ''' operation's completed event then reports Cancelled.
        ''' </summary>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            MyBase.CancelAsync(userState)
        End Sub
        
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            ' A Nothing URL returns False before any parsing, so an unset endpoint never counts as
            ' local.
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            ' A relative or malformed URL throws UriFormatException here, and the exception
            ' propagates out of the constructor or the Url setter.
            Dim wsUri As System.Uri = New System.Uri(url)
            ' Port is the explicit port or the scheme default, 80 for http and 443 for https, so a
            ' localhost URL without a port never qualifies.
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            Return false
        End Function
    End Class
    
End Namespace
